' Builds and fills the prescription form. The constructor clears the inputs, makes sure the tables
' exist and fills the search and classification combos. It then stores the passed records and sets
' isNewHerbs from the visit record, before loading the order list and the user list. The extra
' combos in pnlCar are filled only when isNewHerbs is true, and DataSetting writes to them only
' under the same flag. DataSetting copies one hCheopDataRecord into the text boxes, combos and the
' spr grid and then calls GetAmount. Clear resets the same controls, and every database read goes
' through My_SELECT with DbConnection and WSREC.DBDir.
Imports DevComponents.DotNetBar
Imports cspCalculateStructure
Imports cspModCommon.StaticVariable
Imports cspModCommon
Imports cspModComRecord.ComRecord
Imports System.Drawing
Imports System.Data
Imports FarPoint.Win.Spread
Imports cspAI
Imports cspControls.clsLibrary
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "... Load & Start ..."
    Public Sub New(tUsrR As cspVarSetup.clsVarSetup.userRecord,
                   JrR As clsCalculateStructure.jrRecord,
                   Wj As clsCalculateStructure.wjtRecord,
                   It As clsCalculateStructure.ittRecord,
                   ListCdR As List(Of clsCalculateStructure.hCheopDataRecord),
                   ojsR As clsCalculateStructure.jsRecord())

        ' FormloadChk stays False through all of the constructor's control setup and becomes True
        ' only in the Load handler.
        FormloadChk = False
        ' Seq and bSeq at -1 mean no saved record is selected. In this file only DataSetting with
        ' SeqSet True and Clear(True) change them.
        Seq = -1
        bSeq = -1

        InitializeComponent()
        _currentUser = tUsrR
        ' JrData must be set before Clear, because Clear calls ysCodeSetting, which reads
        ' JrData.Yuhyung.
        JrData = JrR

        Clear()

        ' The tables must exist before GubunComboSet queries hcheop.
        baseTableCreate()

        GubunComboSet()
        BunryuComboSet(cmbBunryu1, "전체", 1)
        BunryuComboSet(cmbBunryu2, "전체", 2)
        ysCodeSetting() '진료코드
        cmbSearchUser.Items.Add("처방명칭") '미등록리스트
        cmbSearchUser.Items.Add("처방코드") '미등록리스트

        cmbSearchUser.SelectedIndex = 0

        '한약처방
        cmbSearch.Items.Add("처방명칭")
        cmbSearch.Items.Add("처방코드")
        cmbSearch.Items.Add("증상")
        cmbSearch.SelectedIndex = 0

        '총납부액 설정
        TxtCashEvent(0, 99999999, txtKumak)

        JrData = JrR
        ' These records must be stored before the isNewHerbs block, because skCodesComboSet reads
        ' JsRecords.
        WjtDetail = Wj
        IttDetail = It
        JsRecords = ojsR

        '2024년 04월 21일 이후 첩약보험이 변경되어 처방 시 참고사항 필요
        isNewHerbs = (Trim(JrR.Yuhyung) = "07" And ((Trim(JrR.Weibgu) = "2" And Trim(JrR.Ymd) >= "20240421") Or (Trim(JrR.Weibgu) = "1" And Trim(It.Ibymd) >= "20240421")))

        ' isNewHerbs is true only when Yuhyung is "07" and one date string is on or after the
        ' cutoff: JrR.Ymd when Weibgu is "2", It.Ibymd when Weibgu is "1". Any other Weibgu gives
        ' False. The dates are compared as strings, which orders them correctly only when both are
        ' eight-digit year-month-day text.
        If isNewHerbs Then
            pnlCar.Visible = True '분류체계 콤보 visble
            탕전유형ComboSet()
            공동탕전기관ComboSet()
            처방방제분류ComboSet()
            변증코드ComboSet()
            skCodesComboSet()
        End If

        'ysCode
        ysjkSave("첩약-탕제실")
        ysjkSave("첩약-병동")

        chkJaboCode.Checked = BaseListData.첩약.자보청구사용
        chkWardCode.Checked = BaseListData.첩약.병동코드사용

        cmbPeriod.Items.Clear()
        ' The items run from "1년" to "10年"; index 2 selects the third item, "3년".
        For i As Integer = 1 To 10
            cmbPeriod.Items.Add(i & "년")
        Next
        cmbPeriod.SelectedIndex = 2

        JaboCodeDisplay()

        baseTableCreate()

        ' The chk탕전료사용 checkbox is shown only for Yuhyung "07", and its checked state starts from
        ' the saved setting.
        If Trim(JrData.Yuhyung) = "07" Then
            chk탕전료사용.Visible = True
            chk탕전료사용.Checked = BaseListData.첩약.자보탕전료사용
            탕전료Visible()
        End If


        cspModComSpread.modComSpread.SpreadSetCursor(Me)

        OrderListLoad(ListCdR)

        ListLoad("")

        ' If the first ListLoad leaves sprListUser empty, stabiUser is selected and ListLoad runs
        ' a second time.
        If sprListUser.Sheets(0).RowCount = 0 Then
            tabList.SelectedTab = stabiUser
            ListLoad("")
        End If
    End Sub

    ''' <summary>
    ''' Creates the seven tables this form reads and writes. The constructor calls it twice.
    ''' </summary>
    Private Sub baseTableCreate()
        TableCreate(DbConnection, "", WSREC.DBDir, "hcheop")
        TableCreate(DbConnection, "", WSREC.DBDir, "hcheoplist")
        TableCreate(DbConnection, "", WSREC.DBDir, "hcheopbunryu")
        TableCreate(DbConnection, "", WSREC.DBDir, "hcheopdata")
        TableCreate(DbConnection, "", WSREC.DBDir, "hcheopdatalist")
        TableCreate(DbConnection, "", WSREC.DBDir, "herbscarconsent")
        TableCreate(DbConnection, "", WSREC.DBDir, "herbscarconsentsign")
    End Sub
    '2024년 04월 21일 이후 첩약보험이 변경되어 처방 시 참고사항 필요
    Private Sub 탕전유형ComboSet()
        ' Fixed list of three entries, with "01" selected by default.
        cmb탕전유형.Items.Clear()
        ItemsAdd(cmb탕전유형, "01 자체탕전", "01")
        ItemsAdd(cmb탕전유형, "02 공동이용탕전", "02")
        ItemsAdd(cmb탕전유형, "03 한약국탕전", "03")
        csCombo.SelectedValue(cmb탕전유형, 0) = "01"
    End Sub

    Private Sub 공동탕전기관ComboSet()
        cmb탕전기관.Items.Clear()

        Dim sSql As String
        Dim Dt As DataTable
        Dim mCode As String
        Dim mName As String
        Dim mYoyangKiho As String

        ' Lists only rows whose hr_gubun is '02', sorted by hr_pub_name. Each item keeps the code,
        ' name and hr_pub_yoyangkiho as extra values.
        sSql = " SELECT * FROM herbsroom
            WHERE hr_gubun = '02'
            ORDER BY hr_pub_name ASC  "
        Dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        ' On an empty result the combo stays empty and the table is disposed before leaving.
        If Dt.Rows.Count < 1 Then
            Dt.Dispose()
            Dt = Nothing
            Exit Sub
        End If

        For Each tRow As DataRow In Dt.Rows
            mCode = Trim(tRow("hr_code") & "")
            mName = Trim(tRow("hr_pub_name") & "")
            mYoyangKiho = Trim(tRow("hr_pub_yoyangkiho") & "")
            ItemsAdd(cmb탕전기관, mCode & " " & mName, mCode, mName, mYoyangKiho)
        Next

        Dt.Dispose()
        Dt = Nothing
    End Sub

    Private Sub 처방방제분류ComboSet()
        cmb처방방제분류.Items.Clear()

        Dim sSql As String
        Dim Dt As DataTable
        Dim mCode As String
        Dim mLName As String
        Dim mMName As String

        sSql = " SELECT * FROM hcheopcar
            ORDER BY hcc_code ASC  "
        Dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        If Dt.Rows.Count < 1 Then
            Dt.Dispose()
            Dt = Nothing
            Exit Sub
        End If

        For Each tRow As DataRow In Dt.Rows
            mCode = Trim(tRow("hcc_code") & "")
            mLName = Trim(tRow("hcc_lname") & "")
            mMName = Trim(tRow("hcc_mname") & "")
            ' The display text is the code followed by hcc_mname, and the value is the code.
            ItemsAdd(cmb처방방제분류, mCode & " " & mMName, mCode)
        Next

        Dt.Dispose()
        Dt = Nothing
    End Sub
    Private Sub 변증코드ComboSet()
        cmb변증코드.Items.Clear()

        Dim sSql As String
        Dim Dt As DataTable
        Dim mCode As String
        Dim mName As String
        Dim mMName As String
        Dim mSName As String

        sSql = " SELECT * FROM hcheopsymptomcar
            ORDER BY hcsc_code ASC  "
        Dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        If Dt.Rows.Count < 1 Then
            Dt.Dispose()
            Dt = Nothing
            Exit Sub
        End If

        For Each tRow As DataRow In Dt.Rows
            mCode = Trim(tRow("hcsc_code") & "")
            mName = Trim(tRow("hcsc_name") & "")
            mMName = Trim(tRow("hcsc_mname") & "")
            mSName = Trim(tRow("hcsc_sname") & "")
            ' The display text is the code followed by hcsc_sname, and the value is the code.
            ItemsAdd(cmb변증코드, mCode & " " & mSName, mCode)
        Next

        Dt.Dispose()
        Dt = Nothing
    End Sub

    Private Sub skCodesComboSet()

        cmbSkCodes.Items.Clear()

        Dim mCode As String
        Dim mGubun As String
        ' The loop starts at index 1, so element 0 of JsRecords is never listed, and an array
        ' whose upper bound is 0 adds no items. Dots are removed from each code, so "A01.2"
        ' becomes "A012". The first entry gets gubun "1" and the rest get "2", giving text such as
        ' "A012|name|1".
        For nRow As Integer = 1 To UBound(JsRecords)
            mCode = Replace(JsRecords(nRow).skCode, ".", "")
            mGubun = If(nRow = 1, "1", "2")
            ItemsAdd(cmbSkCodes, mCode & "|" & JsRecords(nRow).skMyung & "|" & mGubun, mCode, JsRecords(nRow).skMyung, mGubun)
        Next
    End Sub

    Private Sub frmCheopData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both list grids share one button-click handler.
        AddHandler sprListUser.ButtonClicked, AddressOf cspModComSpread.modComSpread.sNode_ButtonClickedEvent
        AddHandler sprList.ButtonClicked, AddressOf cspModComSpread.modComSpread.sNode_ButtonClickedEvent
        FormloadChk = True
    End Sub

    Private Sub ysCodeSetting()


        ' 첩약 코드 설정 가져오기
        Dim codeSettings = HCheopDataData.GetCodeSettings(JrData.Yuhyung)

        ' 텍스트박스에 값 설정
        txtjYsCode.Text = codeSettings.소아코드
        txtbYsCode.Text = codeSettings.병동코드
        txtTYsCode.Text = codeSettings.탕전코드

    End Sub
#End Region

#Region "... Clear Data ..."
    ''' <summary>입력내용 Clear</summary>
    ''' <param name="btnClear">Default=False, True-null setting</param>
    ''' <remarks></remarks>
    Private Sub Clear(Optional btnClear As Boolean = False)

        txtChMyung.Text = ""
        txtHanja.Text = ""
        txtChCode.Text = ""
        txtGubun.Text = ""
        txtBunryu1.Text = ""
        txtChamgo.Text = ""
        txtOrderChamgo.Text = ""
        chkNotSubmit.Checked = False
        chkStatus.Checked = False
        chk환자동의여부.Checked = False
        txtAcceptNO.Text = ""
        ' The combo values are cleared here, before the lists are filled. When Clear runs later,
        ' these lines deselect the current entries.
        csCombo.SelectedValue(cmb탕전유형, 0) = ""
        csCombo.SelectedValue(cmb탕전기관, 0) = " "
        csCombo.SelectedValue(cmb변증코드, 0) = " "
        csCombo.SelectedValue(cmb처방방제분류, 0) = " "
        csCombo.SelectedValue(cmbSkCodes, 0) = ""
        txtReason.Text = ""
        iiHaesu.Value = 1
        iiChongto.Value = 1
        iiCC.Value = 0
        iiCheop.Value = 1
        iiPack.Value = 1
        txtKumak.Text = 0


        ' With the default False, both list grids are emptied and Seq and bSeq are kept. With
        ' True, the lists stay and the selection is reset to -1.
        If Not btnClear Then
            sprListUser.Sheets(0).RowCount = 0
            sprList.Sheets(0).RowCount = 0
        Else
            Seq = -1
            bSeq = -1
        End If

        ' Setting the row count to 0 and then to 20 leaves twenty blank rows, dropping any earlier
        ' content.
        spr.Sheets(0).RowCount = 0
        spr.Sheets(0).RowCount = 20

        ysCodeSetting() '진료코드
    End Sub
#End Region

#Region "... Data Display ..."
    ''' <summary>데이타 Display</summary>
    ''' <remarks>변수선언 clsCalculateStructure Module에서 처리</remarks>
    ''' <returns>string</returns>
    Private Function wj환자동의여부Seek(Chart As String) As String
        ' Returns "1" only when the trimmed etc24 equals "1", otherwise "0".
        Dim tData = WjData.GetModel(Chart, " * ", Nothing, False)
        If Trim(tData.etc24) = "1" Then
            Return "1"
        End If
        Return "0"
    End Function
    ''' <summary>데이타 Display</summary>
    ''' <remarks>변수선언 clsCalculateStructure Module에서 처리</remarks>
    Friend Sub DataSetting(cdR As clsCalculateStructure.hCheopDataRecord, Optional SeqSet As Boolean = False)
        ' A record with a blank chCode is ignored and leaves the form unchanged.
        If Trim(cdR.chCode) = "" Then Exit Sub
        If Trim(JrData.Yuhyung) = "07" Then
            ' For Yuhyung "07", the record's acceptNO is replaced by the looked-up value.
            cdR.acceptNO = clsCalcModule.aceeptNOSeek(JrData.Chart, JrData.Yuhyung, JrData.Ymd)
        End If

        ' The consent flag is always recomputed from herbsCarConsentCheck, so the value in the
        ' passed record is overwritten.
        cdR.환자동의여부 = (If(clsCalcModule.herbsCarConsentCheck(JrData.Chart, JrData.Ymd), "1", "0"))

        spr.Sheets(0).RowCount = 0
        spr.Sheets(0).RowCount = 20

        txtChMyung.Text = cdR.Myung
        txtHanja.Text = cdR.Hanja
        txtChCode.Text = cdR.chCode
        txtGubun.Text = cdR.Gubun
        txtBunryu1.Text = cdR.Bunryu1
        txtChamgo.Text = cdR.Chamgo
        ' A blank sYsCode keeps the default code set by ysCodeSetting.
        If Trim(cdR.sYsCode) <> "" Then
            txtjYsCode.Text = cdR.sYsCode
        End If
        chkNotSubmit.Checked = (cdR.notSubmit = "1")
        chkStatus.Checked = (cdR.Status = "1")
        ' Red when Status is "1", otherwise blue.
        chkStatus.ForeColor = If(cdR.Status = "1", Color.Red, Color.Blue)
        chk환자동의여부.Checked = (cdR.환자동의여부 = "1")
        txtAcceptNO.Text = Trim(cdR.acceptNO)

        ' These combos are written only when isNewHerbs is true, which is the only case in which
        ' the constructor filled them.
        If isNewHerbs Then
            csCombo.SelectedValue(cmb탕전유형, 0) = cdR.탕전유형
            csCombo.SelectedValue(cmb탕전기관, 0) = cdR.탕전기관
            csCombo.SelectedValue(cmb처방방제분류, 0) = cdR.처방방제분류
            csCombo.SelectedValue(cmb변증코드, 0) = cdR.변증코드
            csCombo.SelectedValue(cmbSkCodes, 0) = cdR.skCode
            ' When the record's skCode matches no item in cmbSkCodes, the text is rebuilt in the
            ' same "code|name|gubun" form that skCodesComboSet uses.
            If Trim(cdR.skCode) <> "" And Trim(cmbSkCodes.Text) = "" Then
                cmbSkCodes.Text = $"{cdR.skCode}|{cdR.skName}|{cdR.skGubun}"
            End If
            txtReason.Text = Trim(cdR.Reason)
        End If

        txtOrderChamgo.Text = cdR.OrderChamgo
        iiHaesu.Value = cdR.Haesu
        iiChongto.Value = cdR.Chongto
        iiCC.Value = cdR.CC
        iiCheop.Value = cdR.Cheop
        iiPack.Value = cdR.Pack
        txtKumak.Text = cdR.Kumak

        ' Seq and bSeq are taken over only when SeqSet is True, so a plain display keeps the
        ' current selection.
        If SeqSet = True Then
            Seq = cdR.Seq
            bSeq = cdR.bSeq
        End If

        If Not cdR.cheopList Is Nothing Then
            If cdR.cheopList.Count > 0 Then


                With spr.Sheets(0)
                    For i As Integer = 0 To cdR.cheopList.Count - 1
                        Dim cOrder As clsCalculateStructure.hCheopDataListRecord = cdR.cheopList(i)
                        ' A blank Sungbun is looked up from the code, with "0" as the second
                        ' argument, before the row is added to spr.
                        If Trim(cOrder.Sungbun) = "" Then
                            cOrder.Sungbun = clsCalcModule.hyakjaeSungbunSeek(cOrder.Code, "0")
                        End If
                        YakjeADD(cOrder.Yakjae, cOrder.Code, cOrder.Volumn, False, cOrder.Sungbun)
                    Next
                End With

            End If
        End If

        ' Runs once, after all rows are in spr.
        GetAmount()

    End Sub
#End Region

#Region "... Combo Setting ..."
    Private Sub GubunComboSet()
        With cmbGubun
            ' The current text is saved before the list is rebuilt so that the selection survives
            ' a refill.
            Dim sList As String = Trim(.Text)
            Dim sSql As String
            Dim Dt As DataTable


            .Items.Clear()
            .Items.Add("▒ 전체 ▒")
            ' GROUP BY ch_gubun yields one row for each distinct value, placed after the "▒ 전체 ▒"
            ' entry.
            sSql = " SELECT * FROM hcheop GROUP BY ch_gubun ORDER BY ch_gubun "
            Dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
            If Dt.Rows.Count > 0 Then
                For Each tRow As DataRow In Dt.Rows
                    cmbGubun.Items.Add(Trim(tRow("ch_gubun") & ""))
                Next
            End If
            ' A blank saved text falls back to "▒ 전체 ▒".
            cmbGubun.Text = IIf(sList = "", "▒ 전체 ▒", sList)

        End With
    End Sub
#End Region

End Class
