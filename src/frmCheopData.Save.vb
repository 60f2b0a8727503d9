Imports cspVarSetup.clsVarSetup
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.clsCalcModule
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Index 2 shows the custom button on txtSearch, which opens the symptom grid, and every other
    ''' index hides it. cmbSearch_Enter also handles SelectedIndexChanged, so the IME mode is
    ''' updated on the same change.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSearch.SelectedIndexChanged
        Dim symFlag As Boolean = IIf(cmbSearch.SelectedIndex = 2, True, False)

        txtSearch.ButtonCustom.Visible = IIf(cmbSearch.SelectedIndex = 2, True, False)
    End Sub
    ''' <summary>
    ''' Hiding the grid whenever it loses focus makes it behave like a drop-down list that closes as
    ''' soon as the user moves elsewhere.
    ''' </summary>
    Private Sub sprSymptom_Leave(sender As Object, e As EventArgs) Handles sprSymptom.Leave
        sprSymptom.Visible = False
    End Sub
    Private Sub txtSearch_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtSearch.ButtonCustomClick
        ' The grid is shown and loaded before it takes focus, so the Leave handler can hide it
        ' when focus later moves away.
        sprSymptom.Visible = True
        SymptomLoad()
        sprSymptom.Focus()
    End Sub
    ''' <summary>
    ''' Clears the symptom grid and refills it from hcheopsymptom. The GROUP BY gives one grid row
    ''' per distinct chs_symptom. When the query returns nothing, the grid keeps the zero rows set
    ''' at the start.
    ''' </summary>
    Private Sub SymptomLoad()
        Dim Tdt As DataTable, Tr As DataRow, r As Integer = 0

        sprSymptom.Sheets(0).RowCount = 0
        Tdt = My_SELECT(DbConnection, " SELECT chs_symptom, chs_symptomhanja FROM hcheopsymptom " &
                        " GROUP BY chs_symptom " &
                        " ORDER BY chs_symptom ", WSREC.DBDir)
        If Tdt.Rows.Count > 0 Then
            With sprSymptom.Sheets(0)
                ' The row count is set to the table size first because the loop writes cells by
                ' index r, starting at 0.
                .RowCount = Tdt.Rows.Count
                For Each Tr In Tdt.Rows
                    ' Columns are found by their names "증상" and "한문", so the sheet must define
                    ' columns with those names.
                    .Cells(r, .Columns("증상").Index).Value = Tr("chs_symptom")
                    .Cells(r, .Columns("한문").Index).Value = Tr("chs_symptomhanja")
                    r += 1
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a symptom copies its trimmed text into txtSearch and reloads the list
    ''' through ListLoad with that text as the filter. Header clicks and an empty grid are ignored.
    ''' </summary>
    Private Sub sprSymptom_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSymptom.CellDoubleClick
        Dim iRow As Integer, ss1 As SheetView

        ss1 = sprSymptom.Sheets(0)

        If ss1.RowCount = 0 Or e.ColumnHeader = True Then Exit Sub

        iRow = e.Row

        txtSearch.Text = Trim(ss1.Cells(e.Row, ss1.Columns("증상").Index).Value)
        Call ListLoad(txtSearch.Text)

        e.Cancel = False

        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Only header clicks on a non-empty grid act. They sort by the clicked column and then open
    ''' the search popup for that column, using the header text as its caption.
    ''' </summary>
    Private Sub sprSymptom_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSymptom.CellClick
        Dim ss1 As SheetView, i As Integer

        ss1 = sprSymptom.Sheets(0)

        If e.ColumnHeader = False Or ss1.RowCount = 0 Then
            Exit Sub
        End If

        ss1.SortRows(e.Column, True, False)

        SprSearchShow(sprSymptom, 0, e.Column, ss1.ColumnHeader.Cells(0, e.Column).Text)

    End Sub
    ''' <summary>
    ''' Enter runs ListLoad with the trimmed text. Other keys only edit the box.
    ''' </summary>
    Private Sub txtSearchUser_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchUser.KeyDown
        Dim sc As String

        If e.KeyCode = Keys.Enter Then
            sc = Trim(txtSearchUser.Text)
            Call ListLoad(sc)
        End If

    End Sub
    ''' <summary>
    ''' Search type index 1 switches the IME to alphabetic input, and any other index uses Hangul
    ''' input.
    ''' </summary>
    Private Sub txtSearchUser_Enter(sender As Object, e As EventArgs) Handles txtSearchUser.Enter
        If cmbSearchUser.SelectedIndex = 1 Then
            txtSearchUser.ImeMode = ImeMode.Alpha
        Else
            txtSearchUser.ImeMode = ImeMode.Hangul
        End If
    End Sub
    ''' <summary>
    ''' This is also wired to SelectedIndexChanged, so the IME mode follows a change of search type
    ''' and not only entering the box.
    ''' </summary>
    Private Sub cmbSearch_Enter(sender As Object, e As EventArgs) Handles cmbSearch.Enter, cmbSearch.SelectedIndexChanged
        If cmbSearch.SelectedIndex = 1 Then
            txtSearch.ImeMode = ImeMode.Alpha
        Else
            txtSearch.ImeMode = ImeMode.Hangul
        End If
    End Sub
    ''' <summary>
    ''' Deletes the user code in txtChCode after a Yes answer. The list is reloaded with an empty
    ''' filter only when the "사용자처방" tab is selected.
    ''' </summary>
    Private Sub btnUserCodeDelete_Click(sender As Object, e As EventArgs) Handles btnUserCodeDelete.Click
        Dim othcode, sMsg As String
        Dim No As Integer = 0
        othcode = Trim(txtChCode.Text)
        sMsg = "사용자 코드 `" + othcode + "`를 삭제하겠습니까?"
        If Msg(sMsg, MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub
        CheopDataDelete(othcode, No)
        If tabList.SelectedTab.Text = "사용자처방" Then
            ListLoad("")
        End If
    End Sub
    ''' <summary>
    ''' Stores the default codes in the single hcheopdata row with cd_index 2. txtbYsCode always
    ''' goes to cd_byscode. For Yuhyung "07", txtjYsCode goes to cd_yscode and txtTYsCode to
    ''' cd_tyscode. For "08", txtjYsCode goes to cd_syscode.
    ''' </summary>
    Private Sub btnBaseYsCode_Click(sender As Object, e As EventArgs) Handles btnBaseYsCode.Click
        Dim jsc, bsc, jbsc, sSql, tsc As String
        jsc = If(JrData.Yuhyung = "07", SqlStr(Trim(txtjYsCode.Text), 0), "")
        bsc = If(JrData.Yuhyung = "08", SqlStr(Trim(txtjYsCode.Text), 0), "")
        jbsc = SqlStr(Trim(txtbYsCode.Text), 0)
        tsc = If(JrData.Yuhyung = "07", SqlStr(Trim(txtTYsCode.Text), 0), "")

        ' If no cd_index 2 row exists yet, one is inserted with all four codes. Otherwise the
        ' existing row is updated.
        If HCheopDataData.GetList("1", "AND cd_index = '2'").Count = 0 Then
            sSql = " 
INSERT INTO hcheopdata(
cd_index, cd_yscode, cd_byscode, cd_syscode, cd_tyscode 
) VALUES ( 
2, '{0}', '{1}', '{2}', '{3}') "
            ' The placeholders take jsc, jbsc, bsc and tsc in that order to match the column order
            ' cd_yscode, cd_byscode, cd_syscode, cd_tyscode.
            sSql = String.Format(sSql, jsc, jbsc, bsc, tsc)
            My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
        Else
            sSql = "
UPDATE hcheopdata SET
  cd_byscode = '{0}' "
            sSql = String.Format(sSql, jbsc)
            ' An "08" update touches only cd_syscode. Any other Yuhyung writes cd_yscode and
            ' cd_tyscode, and these are empty strings unless Yuhyung is "07".
            If JrData.Yuhyung = "08" Then
                sSql += String.Format("
, cd_syscode = '{0}' ", bsc)
            Else
                sSql += String.Format("
, cd_yscode = '{0}'
, cd_tyscode = '{1}'", jsc, tsc)
            End If
            sSql += "
WHERE cd_index = '2' "
            My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
        End If
        Msg("기본 약수가 데이터가 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    ''' <summary>
    ''' Saves one patient prescription as a cd_index 1 header row plus its herb rows in
    ''' hcheopdatalist. Any existing header for the same Jy/JR pair, chart and date is updated.
    ''' Otherwise a new header is inserted. Afterwards the user may be asked whether to submit it.
    ''' </summary>
    Public Shared Sub CheopDataSave(ByVal JR As jrRecord, ByVal Jy As jyRecord, ByVal itR As ittRecord, ByVal oUser As String)
        Dim sSql As String, tDt As DataTable, No As Integer = 0
        ' True only for Yuhyung "07" with a relevant date on or after the cutoff in the code.
        ' Weibgu "2" compares JR.Ymd and Weibgu "1" compares itR.Ibymd. The comparison is between
        ' strings, so both dates need the same sortable yyyyMMdd form.
        Dim h과목 As Boolean = Trim(JR.Yuhyung) = "07" And ((Trim(JR.Weibgu) = "2" And Trim(JR.Ymd) >= "20240421") Or (Trim(JR.Weibgu) = "1" And Trim(itR.Ibymd) >= "20240421"))

        sSql = " SELECT cd_auto FROM hcheopdata "
        sSql += " WHERE cd_index = 1 "
        sSql += " AND cd_jyauto = " & Jy.Auto
        sSql += " AND cd_jrauto = " & JR.Auto
        sSql += " AND cd_chart = '" & SqlStr(JR.Chart, 0) & "' "
        sSql += " AND cd_ymd = '" & SqlStr(JR.Ymd, 0) & "' "
        tDt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        ' No stays 0 when no header matches, and that selects the insert branch below.
        If tDt.Rows.Count > 0 Then No = tDt.Rows(0)("cd_auto")
        tDt = Nothing

        With Jy.cdR
            ' Any status other than "1" is stored as "0".
            If Trim(.Status) <> "1" Then .Status = "0"
            ' Chamgo, OrderChamgo and Reason are escaped once here and then concatenated into both
            ' statements without SqlStr, so they must not be escaped a second time.
            .Chamgo = SqlStr(.Chamgo, 0)
            .OrderChamgo = SqlStr(.OrderChamgo, 0)
            .Reason = SqlStr(.Reason, 0)
            ' An empty accept number is looked up only for Yuhyung "07". Other types keep it as
            ' given.
            If Trim(JR.Yuhyung) = "07" And Trim(.acceptNO) = "" Then
                .acceptNO = aceeptNOSeek(JR.Chart, JR.Yuhyung, JR.Ymd)
            End If
            ' Both branches and the herb loop key on .Auto, so it is given the found cd_auto here,
            ' or 0 for a new header.
            .Auto = No
            If .Auto > 0 Then
                ' The update rewrites the header fields and stamps cd_update. cd_syscode is
                ' written from jYsCode, and cd_yscode is not changed.
                sSql = " UPDATE hcheopdata SET 
          cd_gubun = '" & SqlStr(.Gubun, 0) & "',
          cd_bunryu1 = '" & SqlStr(.Bunryu1, 0) & "',
          cd_jujung = '" & SqlStr(.Jujung, 0) & "',
          cd_myung = '" & SqlStr(.Myung, 0) & "',
          cd_hanja = '" & SqlStr(.Hanja, 0) & "',
          cd_chamgo = '" & .Chamgo & "',
          cd_orderchamgo = '" & .OrderChamgo & "',
          cd_haesu = " & .Haesu & ",
          cd_chongto = " & .Chongto & ",
          cd_cc = " & .CC & ",
          cd_cheop = " & .Cheop & ",
          cd_pack = " & .Pack & ",
          cd_kumak = " & .Kumak & ",
          cd_seq = " & .Seq & ",
          cd_bseq = " & .bSeq & ",          
          cd_status = '" & .Status & "',
          cd_acceptno = '" & SqlStr(.acceptNO, 0) & "',
          cd_skcode = '" & SqlStr(.skCode, 0) & "',
          cd_skgubun = '" & SqlStr(.skGubun, 0) & "',
          cd_skname = '" & SqlStr(.skName, 0) & "',
          cd_탕전유형 = '" & SqlStr(.탕전유형, 0) & "',
          cd_탕전기관 = '" & SqlStr(.탕전기관, 0) & "',
          cd_탕전기관기호 = '" & SqlStr(.탕전기관기호, 0) & "',
          cd_탕전기관명칭 = '" & SqlStr(.탕전기관명칭, 0) & "',
          cd_처방방제분류 = '" & SqlStr(.처방방제분류, 0) & "',
          cd_변증코드 = '" & SqlStr(.변증코드, 0) & "',
          cd_환자동의여부 = '" & SqlStr(.환자동의여부, 0) & "',
          cd_notsubmit = '" & SqlStr(.notSubmit, 0) & "',
          cd_reason = '" & .Reason & "',
          cd_upuser = '" & SqlStr(oUser, 0) & "',
          cd_byscode = '" & SqlStr(.bYsCode, 0) & "',
          cd_syscode = '" & SqlStr(.jYsCode, 0) & "',
          cd_tyscode = '" & SqlStr(.tysCode, 0) & "',
          cd_update = DATE_FORMAT(now(), '%Y%m%d%H%i%s')
          WHERE cd_auto = " & .Auto & " "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)

                ' All herb rows of this header are deleted and the loop below writes the full
                ' current list again. Without the delete, herbs removed from the prescription
                ' would remain.
                sSql = " DELETE FROM hcheopdatalist 
          WHERE cdl_cdauto = " & No & " "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            Else
                ' cd_auto is passed as NULL so the database assigns it. The herb loop below uses
                ' .Auto as its key, so .Auto must hold the new cd_auto after this execute.
                sSql = " REPLACE INTO hcheopdata ( "
                sSql += " cd_auto, cd_index, cd_jrauto, cd_jyauto, cd_ymd, cd_saup, cd_chart, cd_suname, cd_yscode, cd_byscode, cd_chcode, cd_gubun, cd_bunryu1, cd_jujung, cd_myung, "
                sSql += " cd_hanja, cd_chamgo, cd_orderchamgo, cd_haesu, cd_chongto, cd_cc, cd_cheop, cd_pack, cd_kumak, cd_seq, cd_bseq, cd_user, cd_status, cd_acceptno, cd_skcode, "
                sSql += " cd_skgubun, cd_skname, cd_탕전유형, cd_탕전기관, cd_탕전기관기호, cd_탕전기관명칭, cd_처방방제분류, cd_변증코드, cd_환자동의여부, cd_reason, cd_inuser, cd_upuser, "
                sSql += " cd_dcuser, cd_acuser, cd_indate, cd_update, cd_dcdate, cd_acdate, cd_notsubmit, cd_tyscode, cd_syscode ) "
                sSql += " VALUES ( "
                sSql += " NULL, 1, " & JR.Auto & ", " & Jy.Auto & ", '" & SqlStr(JR.Ymd, 0) & "', '" & SqlStr(JR.Saup, 0) & "', '" & SqlStr(JR.Chart, 0) & "', '" & SqlStr(JR.Suname, 0) & "', '" & SqlStr(Jy.ysCode, 0) & "', '" & SqlStr(Jy.cdR.bYsCode, 0) & "', "
                sSql += " '" & SqlStr(Jy.cdR.chCode, 0) & "', '" & SqlStr(Jy.cdR.Gubun, 0) & "', '" & SqlStr(Jy.cdR.Bunryu1, 0) & "', '" & SqlStr(Jy.cdR.Jujung, 0) & "', '" & SqlStr(Jy.cdR.Myung, 0) & "', '" & SqlStr(Jy.cdR.Hanja, 0) & "', "
                sSql += " '" & Jy.cdR.Chamgo & "', '" & Jy.cdR.OrderChamgo & "', " & Jy.cdR.Haesu & ", " & Jy.cdR.Chongto & ", " & Jy.cdR.CC & ", " & Jy.cdR.Cheop & ", " & Jy.cdR.Pack & ", "
                sSql += " " & Jy.cdR.Kumak & ", " & Jy.cdR.Seq & ", " & Jy.cdR.bSeq & ", '" & SqlStr(oUser, 0) & "', '" & Jy.cdR.Status & "', '" & SqlStr(Jy.cdR.acceptNO, 0) & "', '" & SqlStr(Jy.cdR.skCode, 0) & "', "
                sSql += " '" & SqlStr(Jy.cdR.skGubun, 0) & "', '" & SqlStr(Jy.cdR.skName, 0) & "', '" & SqlStr(Jy.cdR.탕전유형, 0) & "', '" & SqlStr(Jy.cdR.탕전기관, 0) & "', '" & SqlStr(Jy.cdR.탕전기관기호, 0) & "', '" & SqlStr(Jy.cdR.탕전기관명칭, 0) & "', "
                ' After cd_reason, oUser fills cd_inuser. The three empty strings fill cd_upuser,
                ' cd_dcuser and cd_acuser. cd_indate gets the current time, while cd_update,
                ' cd_dcdate and cd_acdate stay empty.
                sSql += " '" & SqlStr(Jy.cdR.처방방제분류, 0) & "', '" & SqlStr(Jy.cdR.변증코드, 0) & "', '" & SqlStr(Jy.cdR.환자동의여부, 0) & "', '" & Jy.cdR.Reason & "', '" & SqlStr(oUser, 0) & "', '', '', '', "
                sSql += " DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '', '', '', '" & SqlStr(.notSubmit, 0) & "', '" & SqlStr(.tysCode, 0) & "', '" & SqlStr(.jYsCode, 0) & "' "
                sSql += " ) "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir, .Auto)
            End If

            ' Runs for both branches and stamps every herb with the header's cd_auto. Volumn and
            ' Dup are written unquoted, so they must be numeric.
            For r As Integer = 0 To Jy.cdR.cheopList.Count - 1
                With Jy.cdR.cheopList(r)
                    .cdAuto = Jy.cdR.Auto
                    sSql = " REPLACE INTO hcheopdatalist( "
                    sSql += " cdl_cdauto, cdl_code, cdl_yakje, cdl_volumn, cdl_danwi, cdl_dup, cdl_sungbun "
                    sSql += " ) VALUES ( "
                    sSql += " " & .cdAuto & ", '" & SqlStr(.Code, 0) & "', '" & SqlStr(.Yakjae, 0) & "', " & .Volumn & ", '" & SqlStr(.Danwi, 0) & "', " & .Dup & ", '" & SqlStr(.Sungbun, 0) & "' "
                    sSql += " ) "
                    My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
                End With
            Next
        End With

        ' Submission is offered only for a qualifying record whose Status is not "1" and whose
        ' notSubmit flag is not "1". A No answer leaves the saved data unchanged.
        If h과목 AndAlso Trim(Jy.cdR.Status) <> "1" And Trim(Jy.cdR.notSubmit) <> "1" Then
            If MsgBox("자동차보험 한방첩약을 심평원에 제출하시겠습니까?", vbYesNo, "한 빛 메 디 (주)") = vbYes Then
                HerbsCarSubmit(Jy.cdR.Auto, oUser)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the patient consent flag into wj_etc24 on every wj row with this chart.
    ''' </summary>
    Private Shared Sub wjUpdate(ByVal Chart As String, ByVal 환자동의여부 As String)
        Dim sSql As String

        sSql = " UPDATE wj SET
      wj_etc24 = '" & SqlStr(환자동의여부, 0) & "' 
      WHERE wj_chart = '" & SqlStr(Chart, 0) & "' "
        My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Loads the submission class at run time and calls it late-bound, passing the header's cd_auto
    ''' and a user record with only ID set.
    ''' </summary>
    Private Shared Sub HerbsCarSubmit(ByVal cdAuto As Double, ByVal tUser As String)
        Dim hcGo As Object, rUser As cspVarSetup.clsVarSetup.userRecord

        hcGo = DllReflection("cspHiraEFormIntf.dll", "clsHerbsCar")

        rUser = New cspVarSetup.clsVarSetup.userRecord
        rUser.ID = tUser
        hcGo.herbsCarSubmit(cdAuto, rUser)
        rUser = Nothing
    End Sub

    ''' <summary>
    ''' Saves a user prescription template. The row with the same chCode is deleted first, and its
    ''' cd_auto is reused when No comes back non-zero.
    ''' </summary>
    Private Sub CheopDataSave(ByVal cdR As hCheopDataRecord)

        Dim sSql As String, tDt As DataTable, No As Integer = 0

        CheopDataDelete(cdR.chCode, No)
        ' With no reusable key, the next key is MAX(cd_auto) + 1. For example, a maximum of 41
        ' gives 42, and an empty table gives IFNULL 0 + 1 = 1.
        If No = 0 Then
            sSql = " SELECT IFNULL(MAX(cd_auto), 0) FROM hcheopdata "
            tDt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
            If tDt.Rows.Count > 0 Then No = tDt.Rows(0)(0) + 1
        End If
        tDt = Nothing
        ' This covers the case where the MAX query returned no rows, so No is never 0.
        If No = 0 Then No = 1

        sSql = " INSERT INTO hcheopdata ( "
        sSql += " cd_auto, cd_jrauto, cd_jyauto, cd_ymd, cd_saup, cd_chart, cd_yscode, cd_chcode, cd_gubun, cd_bunryu1, "
        sSql += " cd_jujung, cd_myung, cd_hanja, cd_chamgo, cd_orderchamgo, cd_haesu, "
        sSql += " cd_chongto, cd_cc, cd_cheop, cd_pack, cd_kumak, cd_user, cd_처방방제분류, cd_변증코드, cd_syscode ) "
        sSql += " VALUES "
        ' cd_jrauto and cd_jyauto are 0, and date, chart and ys code are blank, so the template is
        ' not tied to any patient visit.
        sSql += " ( " & No & ", 0, 0, '', '" & SqlStr(cdR.Saup, 0) & "', '', '', '" & SqlStr(cdR.chCode, 0) & "', '" & SqlStr(cdR.Gubun, 0) & "', '" & SqlStr(cdR.Bunryu1, 0) & "', '" & SqlStr(cdR.Jujung, 0) & "', '" & SqlStr(cdR.Myung, 0) & "', "
        sSql += " '" & SqlStr(cdR.Hanja, 0) & "', '" & SqlStr(cdR.Chamgo, 0) & "', '" & SqlStr(cdR.OrderChamgo, 0) & "', " & cdR.Haesu & ", " & cdR.Chongto & ", " & cdR.CC & ", " & cdR.Cheop & ", "
        sSql += " " & cdR.Pack & ", " & cdR.Kumak & ", '" & SqlStr(_currentUser.ID, 0) & "', '" & SqlStr(cdR.처방방제분류, 0) & "', '" & SqlStr(cdR.변증코드, 0) & "', '" & SqlStr(cdR.jYsCode, 0) & "' "
        sSql += " ) "
        My_EXECUTE(DbConnection, sSql, WSREC.DBDir)

        For r As Integer = 0 To cdR.cheopList.Count - 1
            With cdR.cheopList(r)
                sSql = " INSERT INTO hcheopdatalist( "
                sSql += " cdl_cdauto, cdl_code, cdl_yakje, cdl_volumn, cdl_danwi, cdl_dup, cdl_sungbun "
                sSql += " ) VALUES ( "
                ' Every herb row uses the same key No as the header inserted above.
                sSql += " " & No & ", '" & SqlStr(.Code, 0) & "', '" & SqlStr(.Yakjae, 0) & "', " & .Volumn & ", '" & SqlStr(.Danwi, 0) & "', " & .Dup & ", '" & SqlStr(.Sungbun, 0) & "' "
                sSql += " ) "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            End With
        Next

        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
        If tabList.SelectedTab.Text = "사용자처방" Then
            ListLoad("")
        End If
    End Sub
    ''' <summary>
    ''' Both code boxes share this handler. The chosen code is written to whichever box raised the
    ''' event. An empty result leaves that box unchanged.
    ''' </summary>
    Private Sub txtYsCode_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtbYsCode.ButtonCustomClick, txtjYsCode.ButtonCustomClick

        Dim tSc As String = "", seekGo As Object

        seekGo = DllReflection("cspSeek.dll", "clsSeek")

        seekGo.YsSearch(WSREC, DbConnection, "항목코드", "0340", tSc, "H")

        If tSc <> "" Then
            CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Text = tSc
        End If
    End Sub

    ''' <summary>
    ''' Acts only on header clicks in a non-empty grid. A left click uses SpreadSort, and a right
    ''' click sorts by the column and opens the search popup for it.
    ''' </summary>
    Private Sub sprYakjae_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYakjae.CellClick
        Dim ss1 As SheetView = Me.sprYakjae.Sheets(0)

        If e.ColumnHeader = True And ss1.RowCount > 0 Then
            If e.Button = MouseButtons.Left Then
                SpreadSort(sprYakjae, e)

            ElseIf e.Button = MouseButtons.Right Then
                ss1.SortRows(e.Column, True, False)
                SprSearchShow(sprYakjae, 0, e.Column, ss1.ColumnHeader.Cells(0, e.Column).Text)

            End If

        End If

        ss1 = Nothing
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim emGo As Object

        ' When DataToStructure reports failure, nothing is printed and the form stays open.
        If DataToStructure(CheopRecord, False) = False Then Exit Sub
        emGo = DllReflection("cspEMRJiwon.dll", "clsEMRJiwon")

        CheopRecord.Chart = JrData.Chart : CheopRecord.Suname = JrData.Suname : CheopRecord.Yuhyung = JrData.Yuhyung
        CheopRecord.Jinchal = JrData.Jinchal : CheopRecord.Ymd = JrData.Ymd : CheopRecord.Sex = JrData.Sex
        ' Val keeps the leading number of the first three characters of the age text, so ages of
        ' up to three digits come through.
        CheopRecord.Age = Val(Microsoft.VisualBasic.Left(AgeCalculate(JrData.Ymd, WjtDetail.BirthDay), 3)).ToString
        CheopRecord.Juso = WjtDetail.Wj15
        CheopRecord.bsCode = IttDetail.Bscode
        ' After the record is handed to CheopLoad, the form closes.
        emGo.CheopLoad(Nothing, 0, CheopRecord, True)
        Me.Close()
    End Sub

End Class
