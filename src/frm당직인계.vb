' Lets the signed-in user view, save and retract dated text notes stored in the ondutyto table,
' one current note per date. ListLoad fills the history grid, newest date first, and DayLoad loads
' the note for the picked date; both set odtoR, the note that saving and deleting act on. Saving
' writes odtoR with REPLACE and deleting sets odto_dc to '1'; both then rebuild the list.
' formLoadChk keeps date changes from reloading before Load and while a double-click moves the
' picker.
Imports System.Windows.Forms
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Public Class frm당직인계

    Friend mUsrR As cspVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Note currently being edited; Auto = 0 means no saved note for the selected date, so the next
    ''' save counts as an add.
    ''' </summary>
    Dim odtoR As clsOnDuty.odtoRecord
    ''' <summary>
    ''' Stays False until Load, so setting the date in the constructor does not call DayLoad.
    ''' </summary>
    Dim formLoadChk As Boolean
    Public Sub New(ByVal mUsrR As cspVarSetup.clsVarSetup.userRecord)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        SpreadSetCursor(Me)
        Me.mUsrR = mUsrR

        dtiYmd.Value = DateTime.Now

        sprHis.Sheets(0).ColumnHeader.Visible = False
        sprHis.Sheets(0).RowHeader.Visible = False
        ' Runs before Load; if a note for today exists, ListLoad puts it in odtoR and txtTo.
        ListLoad()
    End Sub

    Private Sub frm당직인계_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        formLoadChk = True
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub ListLoad()
        Dim nowYmd = Format(dtiYmd.Value, "yyyyMMdd")
        ' Static, so the bold font is built once and reused on every reload.
        Static boldFont As Font = New Font(sprHis.Font, FontStyle.Bold)
        sprHis.SuspendLayout()

        sprHis.Sheets(0).RowCount = 0

        ' Reset first, so with no note for the selected date odtoR stays new and a save adds
        ' rather than overwrites.
        odtoR = New clsOnDuty.odtoRecord

        ' Rows with odto_dc = '0' are the live ones; deleting sets '1', which hides them here and
        ' in DayLoad.
        Dim strSql = $"SELECT odto_auto, odto_ymd, odto_ingye FROM ondutyto 
                WHERE odto_id = '{SqlString(mUsrR.ID)}'
                AND odto_dc = '0' 
                ORDER BY odto_ymd DESC "
        Dim MyRs = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyRs.HasRows Then
            With sprHis.Sheets(0)
                Dim r = -1
                While MyRs.Read
                    Dim rd = New clsOnDuty.odtoRecord
                    ' Each note takes two rows, a bold blue date row and then its text row. With
                    ' three notes, dates go in rows 0, 2 and 4 and texts in rows 1, 3 and 5.
                    .RowCount += 2
                    rd.Auto = MyRs("odto_auto")
                    rd.Ymd = MyRs("odto_ymd")
                    rd.ingye = MyRs("odto_ingye")

                    If nowYmd = rd.Ymd Then
                        odtoR = rd
                        txtTo.Text = rd.ingye
                    End If

                    r += 1
                    ' Both rows of a note carry it in the Tag of column 0, so a double-click on
                    ' either row finds it.
                    .Cells(r, 0).Tag = rd
                    .Cells(r, .Columns("내용").Index).Value = sFormat(rd.Ymd, "0000-00-00")
                    .Cells(r, .Columns("내용").Index).Font = boldFont
                    .Cells(r, .Columns("내용").Index).ForeColor = Color.Blue
                    r += 1
                    .Cells(r, 0).Tag = rd
                    .Cells(r, .Columns("내용").Index).Value = rd.ingye
                    ' Text rows are sized to their content so notes with several lines show in
                    ' full.
                    .Rows(r).Height = .GetPreferredRowHeight(r, True, True)
                End While
            End With
        End If
        MyRs.Close()
        MyRs.Dispose()
        sprHis.ResumeLayout()
    End Sub

    Private Sub DayLoad()
        Dim nowYmd = dtiYmd.Value.ToString("yyyyMMdd")
        odtoR = New clsOnDuty.odtoRecord


        Dim strSql = $"SELECT odto_auto, odto_ymd, odto_ingye FROM ondutyto 
                WHERE odto_id = '{SqlString(mUsrR.ID)}'
                AND odto_ymd = '{nowYmd}'
                AND odto_dc = '0' "
        Dim MyRs = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyRs.HasRows Then
            MyRs.Read()
            odtoR.Auto = MyRs("odto_auto")
            odtoR.Ymd = MyRs("odto_ymd")
            odtoR.ingye = MyRs("odto_ingye")
            txtTo.Text = odtoR.ingye
        Else
            txtTo.Text = ""
        End If
        MyRs.Close()
        MyRs.Dispose()
    End Sub

    Private Sub sprHis_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHis.CellDoubleClick
        ' Tags hold only note records, so clicks on other cells do nothing.
        If e.ColumnHeader Then Exit Sub
        With sprHis.Sheets(0)
            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is clsOnDuty.odtoRecord Then
                odtoR = .Cells(.ActiveRowIndex, 0).Tag
                Dim strodtoYmd As String = sFormat(odtoR.Ymd, "0000-00-00")
                If IsDate(strodtoYmd) Then
                    ' Cleared while moving the picker so DayLoad does not run again and replace
                    ' the odtoR just taken from the grid.
                    formLoadChk = False
                    dtiYmd.Value = CDate(strodtoYmd)
                    formLoadChk = True
                End If
                txtTo.Text = odtoR.ingye
            End If
        End With
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Text that is blank after trimming is refused.
        Dim txt = txtTo.Text?.Trim()?.TrimEnd(vbCrLf)
        Select Case txt
            Case ""
                Msg("인계사항을 입력해주세요.")
                Exit Sub
        End Select
        Dim nowYmd = Format(dtiYmd.Value, "yyyyMMdd")
        ' Logged as "A" for a note with no Auto yet, otherwise "U".
        Dim mode = If(odtoR.Auto = 0, "A", "U")

        Dim strSql = $"REPLACE ondutyto SET
                  odto_auto = '{odtoR.Auto}' 
                 ,odto_id = '{SqlString(mUsrR.ID)}'
                 ,odto_name = '{SqlString(mUsrR.Name)}'
                 ,odto_ymd = '{nowYmd}' 
                 ,odto_ingye = '{SqlString(txt)}'
                 ,odto_indate = DATE_FORMAT(now(), '%Y%m%d%H%i%s')"
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir, odtoR.Auto)
        clsOnDuty.LogSave(mode, "ondutyto", mUsrR.ID, odtoR.Auto)
        Msg("저장되었습니다.")
        ListLoad()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Acts only when odtoR holds a saved note, and then only after the user answers Yes.
        If odtoR.Auto > 0 Then
            If Msg($"{getDate(odtoR.Ymd):`yyyy년 MM월 dd일`의 인계사항을 삭제하시겠습니까?}", MessageBoxButtons.YesNo, 2) <> DialogResult.Yes Then
                Exit Sub
            End If

            Dim strSql = $"UPDATE ondutyto SET
                      odto_dc = '1'
                    WHERE odto_auto = {odtoR.Auto}"
            My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
            clsOnDuty.LogSave("D", "ondutyto", mUsrR.ID, odtoR.Auto)
            Msg("삭제되었습니다.")
            ListLoad()
        End If
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged
        ' Every date change after Load reloads that date's note or clears the text box.
        If formLoadChk Then
            DayLoad()
        End If
    End Sub
End Class
