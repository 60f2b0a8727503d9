Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.cls열람
Imports cspModComSpread.modComSpread
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by every instance and set from client setup in Environment_Setting. "N" clears the
    ''' group cell in spreadGroupSetting, and "D" lets DisplayToSpread collapse newly added nodes
    ''' when no search text is entered.
    ''' </summary>
    Private Shared SETUPGROUPTREE As String


#Region " Properties "
    Private ReadOnly Property Schedule As Date
        Get
            ' Uses the main form's schedule when one is attached. Otherwise it goes through
            ' getDate with _JR.Ymd, passing Date.MinValue as the second argument.
            Return If(Public_Main Is Nothing, getDate(_JR.Ymd, Date.MinValue), Public_Main.Schedule)
        End Get
    End Property
    Private ReadOnly Property dtYmd As String
        Get
            ' This yyyyMMdd string is the default history date in mSearch and the fallback when
            ' the date combo is blank.
            Return Format(Schedule, "yyyyMMdd")
        End Get
    End Property
    Private ReadOnly Property PGNAME As String
        Get
            Return If(Public_Main Is Nothing, "", Public_Main.PGNAME)
        End Get
    End Property
    Private ReadOnly Property Tbl(TableName As String) As String
        Get
            ' In Hanbang mode the table name gets an "h" prefix, so Tbl("kt") gives "hkt";
            ' otherwise it gives "kt".
            Dim myHan As String = ""
            If Hanbang Then myHan = "h"
            Return myHan & TableName
        End Get
    End Property

    Private Property DdText As String
        Get
            ' The getter passes the trimmed search box text through SqlStr. The result is used as
            ' the LIKE filter in HistoryYmdAdd, and an empty value allows node collapsing after
            ' display.
            Return SqlStr(txtMyung.Text?.Trim, 0)
        End Get
        Set(value As String)
            txtMyung.Text = value
        End Set
    End Property

    Private ReadOnly Property DdGubun As String
        Get
            Dim gubun As String = ""
            With cmbHistory
                ' The indexes follow the item order built in HisComboset: 약수가 is B, 상병 is C, 참고 is
                ' A, 증상 is D, 캡쳐 is X and 차트 is Y. ALL, or no selection, gives "", and only that
                ' empty value allows paging reloads in mSearch and HistoryRead.
                Select Case .SelectedIndex
                    Case 1 : gubun = "B"
                    Case 2 : gubun = "C"
                    Case 3 : gubun = "A"
                    Case 4 : gubun = "D"
                    Case 5 : gubun = "X"
                    Case 6 : gubun = "Y"
                End Select
            End With

            Return gubun
        End Get
    End Property

    Private ReadOnly Property mUsrR As userRecord
        Get
            ' The main form's user record wins when one is attached. Its value feeds MakeQuery in
            ' HistoryYmdAdd.
            Return If(Public_Main Is Nothing, _mUsrR, Public_Main.mUsrR)
        End Get
    End Property

#End Region

    Public Sub SetOperationMode(Optional operationMode As OperationMode = FarPoint.Win.Spread.OperationMode.Normal)
        With sprHistory.Sheets(0)
            ' The selection policy is read before and written back after, so changing the
            ' operation mode leaves the selection policy as it was.
            Dim policy = .SelectionPolicy
            .OperationMode = operationMode
            .SelectionPolicy = policy
        End With

    End Sub
    Public Sub ClickEventRemoveAll()
        ' The normal click and double-click handlers are detached, and cell clicks are sent to the
        ' screenshot click handler instead.
        RemoveHandler sprHistory.CellClick, AddressOf sprHis_CellClick
        RemoveHandler sprHistory.CellDoubleClick, AddressOf sprHis_CellDoubleClick

        AddHandler sprHistory.CellClick, AddressOf sprHisScreenShot_ClickEvent
    End Sub
    Public Sub DoubleClickEventRemove()
        RemoveHandler sprHistory.CellDoubleClick, AddressOf sprHis_CellDoubleClick

    End Sub
    Public Sub Environment_Setting()
        ' SETUPGROUPTREE is read first, because spreadGroupSetting and DisplayToSpread depend on
        ' it.
        SETUPGROUPTREE = clientSetupRead("0002", "98")

        chkHanbang.Visible = WSREC.HanbangYn
        ' The checkbox caption names the mode it switches to: "양방" while in Hanbang mode, "한방"
        ' otherwise.
        chkHanbang.Text = IIf(Hanbang, "양방", "한방")

        TableCreate(DbConnection, "", WSREC.DBDir, "yscolor")
        JinComboSet()
        HComboset()
        HisComboset()
    End Sub

    Public Sub mCancel()
        ' FormLoadChk is cleared first, so the combo and checkbox changes below are ignored by
        ' their handlers and start no search. It is restored at the end.
        FormLoadChk = False
        sprHistory.Sheets(0).RowCount = 0
        cmbHisYmd.Text = ""
        cmbJinchal.Text = "00 전체"
        cmbHCode.Text = "00 전체"

        btnStripCheck(0)
        cmbHistory.SelectedIndex = 0
        chkHanbang.Checked = False
        FormLoadChk = True
    End Sub

    Private Sub cmbHisYmd_Enter(sender As Object, e As EventArgs) Handles cmbHisYmd.Enter
        HistoryYmdAdd()
    End Sub

    Private Sub cmbJinchal_Enter(sender As Object, e As EventArgs) Handles cmbJinchal.Enter
        JinComboSet()
    End Sub
    Private Sub cmbHCode_Enter(sender As Object, e As EventArgs) Handles cmbHCode.Enter
        HComboset()
    End Sub

    Public Sub JinComboSet(Optional All As Boolean = False)
        Dim SqlQuery As String, DbTable As DataTable
        Dim Code As String

        FormLoadChk = False
        Dim ymd = Format(Schedule, "yyyyMMdd")

        ' The current text is kept across Items.Clear, so a doctor the user already picked stays
        ' shown.
        With cmbJinchal
            Code = Trim(.Text)
            .Items.Clear()
            .Text = Code
        End With


        SqlQuery = " SELECT DISTINCT  doctor_code Code, doctor_myung Myung FROM doctor"
        SqlQuery += " WHERE doctor_code <> ''"
        ' Department codes of '80' and above are read as Hanbang doctors, and lower codes as the
        ' other mode.
        SqlQuery += " AND doctor_Kwamok " & IIf(Hanbang, " >= '80' ", " < '80' ")

        ' A doctor is listed when active on the schedule date: started on or before it, and either
        ' with no stop date or with a stop date on or after it.
        SqlQuery += " AND ((doctor_jungji = '' AND doctor_ymd <= '" & ymd & "' ) "
        SqlQuery += " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & ymd & "' AND doctor_jungji >= '" & ymd & "' )) "

        SqlQuery += " ORDER BY doctor_code"
        DbTable = My_SELECT(DbConnection, SqlQuery, WSREC.DBDir)

        ' "00 전체" is added only when at least one doctor row comes back. mSearch reads the first
        ' two characters of the item, and "00" means no doctor filter.
        If DbTable.Rows.Count > 0 Then
            cmbJinchal.Items.Add("00 전체")
            For Each DR As DataRow In DbTable.Rows
                cmbJinchal.Items.Add(Trim(DR("Code")) & " " & Trim(DR("myung")))
            Next
        End If
        If Code = "" Then cmbJinchal.Text = "00 전체"


        DbTable = Nothing

        FormLoadChk = True
    End Sub

    Private Sub HComboset()
        Dim SqlQuery As String, DbTable As DataTable
        Dim Code As String
        FormLoadChk = False
        With cmbHCode
            Code = Trim(.Text)
            .Items.Clear()
            .Text = Code

            .Items.Add("00 전체")
            ' Only top-level categories are listed: codes whose first two characters fall between
            ' 01 and 15 and whose third and fourth are "00". For example, kt_code "0300" is listed
            ' under hcode "03".
            SqlQuery = "SELECT LEFT(kt_code, 2) AS hcode, kt_myung FROM " & Tbl("kt")
            SqlQuery += " WHERE LEFT(kt_code, 2) >= '01' "
            SqlQuery += " AND LEFT(kt_code, 2) <= '15' "
            SqlQuery += " AND MID(kt_code, 3, 2) = '00' "
            SqlQuery += " ORDER BY kt_code ASC "

            DbTable = My_SELECT(DbConnection, SqlQuery, WSREC.DBDir)

            If DbTable.Rows.Count > 0 Then

                For Each DR As DataRow In DbTable.Rows
                    cmbHCode.Items.Add(DR("hcode") & " " & DR("kt_myung"))
                Next
            End If
        End With

        ' The blank default becomes "00 전체", which mSearch turns into an empty category filter.
        If Code = "" Then cmbHCode.Text = "00 전체"

        DbTable = Nothing

        FormLoadChk = True
    End Sub

    Private Sub HisComboset()
        FormLoadChk = False
        cmbHistory.Items.Clear()

        ' Item positions must stay in step with the index mapping in DdGubun.
        cmbHistory.Items.Add("ALL")
        cmbHistory.Items.Add("약수가")
        cmbHistory.Items.Add("상병")
        cmbHistory.Items.Add("참고")
        cmbHistory.Items.Add("증상")
        cmbHistory.Items.Add("캡쳐")
        cmbHistory.Items.Add("차트")

        cmbHistory.SelectedIndex = 0
        FormLoadChk = True
    End Sub
    Public Sub HistoryYmdAdd(Optional dJinchal As String = "00", Optional Limited As Boolean = False, Optional HistoryAfterNow As Integer = 0)
        FormLoadChk = False


        ' The table name depends on the chart and mode, and the result drives the date combo.
        Dim HisTable = cspModCommon.modCommon.HistoryTableNameSeek(JR.Chart, Hanbang)

        cmbHisYmd.Items.Clear()
        cmbHisYmd.Text = ""

        If Trim(JR.Chart) <> "" Then
            Dim SqlQuery As String
            SqlQuery = " SELECT dd_ymd FROM " & HisTable & " "
            SqlQuery += " WHERE dd_chart = '" & JR.Chart & "' "
            ' Records from other businesses are included only when Setup85 is "Y", and other
            ' inpatient or outpatient records only when DDDispYN is set.
            If UCase(Trim(WSREC.Setup85)) <> "Y" Then
                SqlQuery += " AND  dd_saup = '" & JR.Saup & "' "
            End If
            If WSREC.DDDispYN = False Then
                SqlQuery += " AND dd_weibgu = '" & JR.Weibgu & "' "
            End If

            If Trim(dJinchal) <> "00" Then
                SqlQuery += " AND dd_jinchal = '" & dJinchal & "'"
            End If
            If DdText <> "" Then
                SqlQuery += String.Format(" AND (dd_code LIKE '%{0}%' OR dd_myung LIKE '%{1}%') ", DdText, DdText)
            End If

            ' HistoryAfterNow 0 caps dates at JR.Ymd only when Limited is set and Setup166 is not
            ' "Y". A value of 1 always caps, and any other value adds no cap.
            If HistoryAfterNow = 0 Then
                If Limited Then
                    If UCase(WSREC.Setup166) <> "Y" Then
                        SqlQuery += String.Format(" AND dd_ymd <= '{0}' ", JR.Ymd)
                    End If
                End If
            ElseIf HistoryAfterNow = 1 Then
                SqlQuery += String.Format(" AND dd_ymd <= '{0}' ", JR.Ymd)
            End If

            ' MakeQuery's returned condition is appended before the grouping, so it limits which
            ' dates are listed.
            SqlQuery += MakeQuery("dd_ymd", mUsrR, JR.Chart, JR.Weibgu)
            SqlQuery += " GROUP BY dd_ymd "
            ' The grouped dates are ordered in memory instead, newest first, through
            ' DataTable.Select.
            SqlQuery += " ORDER BY NULL "
            Dim HisTable_YMD As DataTable = My_SELECT(DbConnection, SqlQuery, WSREC.DBDir)

            If HisTable_YMD.Rows.Count > 0 Then
                Dim k = 0
                For Each Dr In HisTable_YMD.Select("", "dd_ymd DESC")
                    Dim hdateS As String = sFormat(Dr("dd_ymd") & "", "0000-00-00")
                    ' Only values that parse as dates are added and counted, so the cap of 15 in
                    ' limited mode counts valid dates only.
                    If IsDate(hdateS) Then
                        k += 1

                        Me.cmbHisYmd.Items.Add(hdateS)
                        If Limited AndAlso k = 15 Then Exit For
                    End If

                Next
            End If
            HisTable_YMD.Dispose()


            ' HistoryAfterNow 0 passes Limited through with the flag off. A value of 1 passes
            ' Limited True with the flag on, and 2 passes Limited False with the flag on, meaning
            ' no date cap.
            CaComboAdd(If(HistoryAfterNow = 0, Limited, HistoryAfterNow = 1), Not (HistoryAfterNow = 0))


            FormLoadChk = True
        End If
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Capture dates fill the combo only when JuyoKwamok is "1" and no history date was found.
    ''' </summary>
    Private Sub CaComboAdd(Limited As Boolean, Optional HistoryAfterNow As Boolean = False)

        '캡쳐는 최종 년월일에 의해서 셋팅!!!!
        If WSREC.JuyoKwamok = "1" AndAlso Me.cmbHisYmd.Items.Count = 0 Then
            Dim SqlQuery As String = Nothing
            ' Without the flag, capture dates are capped at JR.Ymd only when Limited is set and
            ' Setup166 is not "Y". With the flag, Limited alone decides. The fragment is appended
            ' to the capture date query.
            If Not HistoryAfterNow Then
                If Limited Then
                    If UCase(WSREC.Setup166) <> "Y" Then
                        SqlQuery += String.Format(" AND ca_ymd <= '{0}' ", JR.Ymd)
                    End If
                End If
            ElseIf Limited Then
                SqlQuery += String.Format(" AND ca_ymd <= '{0}' ", JR.Ymd)
            End If
            SqlQuery += " GROUP BY ca_ymd "

            Dim ls = CapScreen.GetCaYmdList(JR.Chart, SqlQuery)

            If ls.Count > 0 Then
                For Each dHisYmd As String In ls.Select(Function(x) sFormat(x, "0000-00-00"))
                    If IsDate(dHisYmd) Then Me.cmbHisYmd.Items.Add(dHisYmd)
                Next
            End If
        End If
    End Sub

    Private Sub txtMyung_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMyung.KeyDown
        ' Only Enter starts a search. It is a fresh search, so the date list is rebuilt in limited
        ' form.
        If e.KeyCode <> Keys.Enter Then Exit Sub

        mSearch(New ComPublicMSearchArgs With {.Ymd = Nothing, .ReLoad = False, .HisYmdSelected = False, .FormClear = False, .DdText = ""})
    End Sub

    Public Sub mSearch(Optional args As ComPublicMSearchArgs = Nothing)
        If args Is Nothing Then
            args = New ComPublicMSearchArgs()
        End If
        ' Otherwise the getter's value is written back into the box, so the box shows the same
        ' value the queries use.
        If args.DdTextReset Then
            txtMyung.Text = ""
            DdText = ""
        Else
            DdText = DdText
        End If

        ' Paging reloads run only when the history kind is ALL.
        If DdGubun <> "" AndAlso args.ReLoad Then Exit Sub

        sprHistory.SuspendLayout()
        chkHanbang.Text = IIf(Hanbang, "양방", "한방")
        With sprHistory.Sheets(0)
            ' The columns from 가감 through 혈3 show only in Hanbang mode.
            .Columns(.Columns("가감").Index, .Columns("혈3").Index).Visible = Hanbang
        End With

        Dim ReadJinchal As String
        Dim ReadHCode As String


        ' Takes the doctor code prefix of the selected item. With no selection the result is empty
        ' and becomes "00", meaning all doctors.
        ReadJinchal = Microsoft.VisualBasic.Left(cmbJinchal.SelectedItem, 2)
        If ReadJinchal = "" Then ReadJinchal = "00"

        If args.FormClear Then mCancel()

        ReadHCode = Microsoft.VisualBasic.Left(cmbHCode.Text, 2)
        ' "00" means all categories and becomes an empty category filter for HistoryRead.
        If ReadHCode = "00" Then ReadHCode = ""


        If Trim(args.Ymd) = "" Then args.Ymd = Me.dtYmd

        ' The date list is rebuilt unless the search came from picking a date. It is limited to 15
        ' dates on fresh searches and unlimited on reloads.
        If Not args.HisYmdSelected Then HistoryYmdAdd(ReadJinchal, Not args.ReLoad, args.HistoryAfterNow)


        ' HistoryAfterNow 2 reads with no date, 1 keeps the given date, and 0 clears the date for
        ' a search not started from the date combo when Setup167 is "Y".
        If args.HistoryAfterNow = 2 Then
            args.Ymd = ""
        ElseIf args.HistoryAfterNow = 1 Then
            args.Ymd = args.Ymd
        Else
            args.Ymd = If(Not args.HisYmdSelected And UCase(WSREC.Setup166) = "Y", "", args.Ymd)
        End If

        HistoryRead(JR.Chart, args.Ymd, args.ReLoad, Hanbang, ReadHCode)

        ' After a fresh search, one reload follows when the viewport bottom row equals the row
        ' count. That reload passes ReLoad True, so it does not repeat this check.
        If Not args.ReLoad Then
            Dim viewBottom = sprHistory.GetViewportBottomRow(0)
            Dim rowCount = sprHistory.ActiveSheet.RowCount

            If (viewBottom = rowCount) Then
                mSearch(New ComPublicMSearchArgs With {.ReLoad = True, .DdText = DdText})
            End If
        End If
        sprHistory.ResumeLayout()
    End Sub

    Private Function iltoSet(ilto As String) As String
        ' The daily amount keeps at least two and at most four decimals: "1" shows as "1.00",
        ' "1.5" as "1.50" and "0.333333" as "0.3333". A non-numeric value gives "".
        If IsNumeric(ilto) Then
            iltoSet = Format(CDbl(ilto), "0.00##")
        Else
            iltoSet = ""
        End If
    End Function

    ''' <summary>Fills the history spread</summary>
    ''' <param name="Chart">차트번호</param>
    ''' <param name="Ymd">date (yyyyMMdd)</param>
    ''' <param name="ReSeek">Recursive call</param>
    ''' <param name="Hanbang">양한방</param>
    Public Sub HistoryRead(Chart As String, Ymd As String, Optional ReSeek As Boolean = False, Optional Hanbang As Boolean = False, Optional hCode As String = "")

        If Trim(Chart) = "" Then Exit Sub


        ' ReSeek tells Initialize to keep the existing rows, so DisplayToSpread appends below
        ' them.
        Dim history As New HistoryDisplay(Me, Ymd, Hanbang, ReSeek)


        If history.Initialize(hCode) Then
            history.DisplayToSpread()

            '한페이지는 표현 하도록 Recursive Call.
            Dim PageRowCount = sprHistory.Height \ 20

            ' Roughly one screen is filled by taking the height in 20-pixel rows: a 400-pixel
            ' spread gives 20, so reading continues while the sheet has fewer than 22 rows. It
            ' runs only for the ALL kind.
            If (DdGubun = "" AndAlso sprHistory.Sheets(0).RowCount < (PageRowCount + 2)) Then

                ' Reading continues from the range start resolved by this pass, and it stops once
                ' Initialize finds no more records or the page is full.
                HistoryRead(JR.Chart, history.Symd, True, Hanbang, hCode)

            End If

        End If
    End Sub

    Public Function YuhyungNameSeek(Yuhyung As String) As String
        ' An unknown type code gives "", which leaves that part of the visit header blank.
        Select Case Trim(Yuhyung)
            Case "04" : Return "보    험"
            Case "05" : Return "의료급여"
            Case "06" : Return "일    반"
            Case "07" : Return "자    보"
            Case "08" : Return "산    재"
            Case "09" : Return "보험100%"
            Case Else : Return ""
        End Select
    End Function
    Public Function bohunGubunNameSeek(bohunGubun As String) As String
        ' The name is appended to a visit header only when DisplayToSpread's veterans rule
        ' applies. An unknown code adds only the separator.
        Select Case Trim(bohunGubun)
            Case "10" : Return "보훈수급권자"
            Case "11" : Return "일반질환(보훈수급권자)"
            Case "20" : Return "보훈무자격자"
            Case "21" : Return "일반질환(보훈무자격자)"
            Case "30" : Return "보훈감면환자"
            Case Else : Return ""
        End Select
    End Function

    Public Sub spreadGroupSetting(Sv As FarPoint.Win.Spread.SheetView, Row As Integer, Col As Integer, Gu As String, NodeKey As String, Optional Extend As String = "", Optional nHistory As Boolean = False)
        Dim bView = False
        ' Static locals in an instance method, so the two bitmaps are created once per form
        ' instance and reused for every node.
        Static folderOpenImageFile As Image = New Bitmap(My.Resources.Plus_mini)
        Static folderClosedImageFile As Image = New Bitmap(My.Resources.Minus_mini)

        ' For history rows only Gu "M" opens a group. Otherwise Extend "M" combined with Gu "8"
        ' also counts.
        If nHistory Then
            If UCase(Gu) = "M" Then
                bView = True
            End If
        Else
            If UCase(Gu) = "M" Or (Trim(Extend) = "M" And Trim(Gu) = "8") Then
                bView = True
            End If
        End If
        With Sv
            Select Case UCase(SETUPGROUPTREE)
                Case "N"
                    ' With the tree turned off, the cell type is cleared in column 0 regardless of
                    ' Col.
                    .Cells(Row, 0).CellType = Nothing
                Case Else
                    If bView Then
                        If (UCase(SETUPGROUPTREE) = "D" AndAlso nHistory) OrElse UCase(SETUPGROUPTREE) = "Y" Then
                            ' A group header gets the plus/minus node images and stays unlocked,
                            ' so it can be clicked to expand or collapse.
                            sNode_Create(Sv, Row, Col, NodeKey, "", folderOpenImageFile, folderClosedImageFile, Nothing)
                        Else
                            sNode_Create(Sv, Row, Col, NodeKey, "", folderOpenImageFile, folderClosedImageFile, Nothing)
                        End If
                        .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
                        .Cells(Row, Col).Locked = False
                    Else
                        If (UCase(SETUPGROUPTREE) = "D" AndAlso nHistory) OrElse UCase(SETUPGROUPTREE) = "Y" Then
                            ' A member row is attached under the node with the same key, drawn as
                            ' a gray "└" aligned right.
                            sNode_SubCreate(Sv, Row, Col, NodeKey, "└", Color.Gray)
                        Else
                            sNode_SubCreate(Sv, Row, Col, NodeKey, "└", Color.Gray)
                        End If
                        .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Right
                    End If
            End Select
        End With
    End Sub

    Private Sub sprHis_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprHistory.TopChange
        With sprHistory.ActiveSheet
            ' Scrolling up never loads more. Reaching the last row appends older history through a
            ' reload.
            If e.NewTop < e.OldTop Then Exit Sub

            If Me.sprHistory.GetViewportBottomRow(0) = .RowCount - 1 Then
                mSearch(New ComPublicMSearchArgs With {.ReLoad = True, .DdText = ""})
            End If
        End With

    End Sub

    Private Sub cmbJinchal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJinchal.SelectedIndexChanged

        ' Handlers ignore changes made while FormLoadChk is off, such as those made during mCancel
        ' or combo filling.
        If FormLoadChk = False Then Exit Sub
        cmbHisYmd.Text = ""
        mSearch()

    End Sub

    Private Sub cmbHCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHCode.SelectedIndexChanged
        If FormLoadChk = False Then Exit Sub

        cmbHisYmd.Text = ""
        ' Switching category also switches the kind to 약수가 while the guard is off, so only this
        ' handler's search runs.
        FormLoadChk = False
        cmbHistory.Text = "약수가"
        FormLoadChk = True
        mSearch()

    End Sub

    Private Sub cmbHistory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHistory.SelectedIndexChanged

        If FormLoadChk = False Then Exit Sub

        cmbHisYmd.Text = ""
        FormLoadChk = False
        ' The category is reset to all under the guard, and the toolbar strip follows the new kind
        ' after the search.
        cmbHCode.Text = "00 전체"
        FormLoadChk = True

        mSearch()
        btnStripCheck(cmbHistory.SelectedIndex)

    End Sub

    Private Sub chkHanbang_CheckedChanged(sender As Object, e As EventArgs) Handles chkHanbang.CheckedChanged


        If FormLoadChk = False Then Exit Sub      '>>>> Form Load Event 발생 시 Check

        cmbHisYmd.Text = ""
        mSearch()
    End Sub

    Private Sub cmbWeibgu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWeibgu.SelectedIndexChanged

        If FormLoadChk = False Then Exit Sub

        cmbHisYmd.Text = ""
        mSearch()

    End Sub

    Private Sub cmbHisYmd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHisYmd.SelectedIndexChanged
        Dim dYmd As String
        If FormLoadChk = False Then Exit Sub      '>>>> Form Load Event 발생 시 Check

        ' A chart is required, and focus goes to the main form's chart box when one is attached.
        If JR.Chart = "" Then
            Msg("차트번호를 확인하세요.!!!", MessageBoxButtons.OK, 1, "")
            If Public_Main IsNot Nothing Then
                Public_Main.txt_Chart.Focus()
            End If
            Exit Sub
        End If

        ' Dashes are removed to give the yyyyMMdd form, and a blank combo falls back to the
        ' schedule date. HisYmdSelected keeps the date list from being rebuilt.
        dYmd = If(cmbHisYmd.Text <> "", Replace(cmbHisYmd.Text, "-", ""), dtYmd)

        mSearch(New ComPublicMSearchArgs With {.Ymd = dYmd, .ReLoad = False, .HisYmdSelected = True, .FormClear = False, .DdText = DdText})

    End Sub

    Private Sub ImageViewerShow(imgs As IEnumerable(Of Image), ddR As ddRecord)

        ' The viewer receives the images as an array together with the record's chart, date and
        ' code.
        DllRef("cspImage.exe", "Viewer", imgs.ToArray, 1, Me.ParentForm, ddR.Chart, ddR.Ymd, ddR.Code).Show()

    End Sub

    Private Function GetImage(row As Integer, ByRef returnImage As Image) As Boolean
        Dim v = sprHistory.Sheets(0)

        Dim img = v.Cells(row, v.Columns("명칭").Index).Value

        ' Only cells whose 명칭 value is an Image count. The image is tagged with the row's 코드
        ' value, and returnImage is untouched when False is returned.
        If TypeOf (img) Is Image Then
            Dim code = v.Cells(row, v.Columns("코드").Index).Value
            img.Tag = code

            returnImage = img

            Return True
        End If

        Return False
    End Function

    Private Function GetSelectedImages(ddR As ddRecord) As IEnumerable(Of Image)
        Dim v = sprHistory.Sheets(0)
        Dim list = New List(Of Image)
        Dim img = DirectCast(Nothing, Image)

        ' With a block selection, every selected row in the active column is checked. Otherwise
        ' only the active row is checked, and a visit header record (CellGubun "1") yields an
        ' empty list.
        If IsBlockedSpread(sprHistory, 0) Then
            For i = 0 To v.RowCount - 1
                If v.IsSelected(i, v.ActiveColumnIndex) Then
                    If GetImage(i, img) Then
                        list.Add(img)
                    End If
                End If
            Next
        Else
            If ddR.CellGubun = "1" Then
            ElseIf GetImage(v.ActiveRowIndex, img) Then
                list.Add(img)
            End If
        End If

        Return list
    End Function
End Class
