' Edits the radiology reading text for each exam of the current patient and shows the patient's
' earlier reports. readingLoad fills the header from xrayR and checks for saved x-ray orders
' through XrayLoad. It then loads the readings into the sprReading grid and the history into
' sprHis. Double-clicking an exam row opens the rich-text editor tab for that exam. Confirming
' writes the text, RTF, date and time back to the active grid row. Save, Delete and Print go
' through ReadingSave, ReadingDelete and ReadingPrint, and a successful save reloads the whole
' form.
Imports cspVarSetup.clsVarSetup
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports cspControls
Imports cspModels
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmReading
    Inherits DevComponents.DotNetBar.OfficeForm

    Public Public_Main = New Object
    Public sRow As New DevComponents.DotNetBar.SuperGrid.GridRow()
    ''' <summary>
    ''' Set to True once the form's Load event has run.
    ''' </summary>
    Private loadChk As Boolean = False

    Dim FirstCC_Str As String = ""
    Dim FirstCC_Rtf As String = ""

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        cspModComSpread.modComSpread.SpreadSetCursor(Me)
    End Sub

    ''' <summary>
    ''' Sets every listed field of the given record to an empty string, including the RTF body.
    ''' </summary>
    Private Sub xrayRecordClear(ByVal xrayR As XrayRecord)
        xrayR.Saup = ""
        xrayR.Weibgu = ""
        xrayR.Chart = ""
        xrayR.Yuhyung = ""
        xrayR.Jinchal = ""
        xrayR.Ymd = ""
        xrayR.Suname = ""
        xrayR.Jumin = ""
        xrayR.Sex = ""
        xrayR.Nai = ""
        xrayR.Birth = ""
        xrayR.Bscode = ""
        xrayR.Tel = ""
        xrayR.Post = ""
        xrayR.Juso = ""
        xrayR.Cymd = ""
        xrayR.Rymd = ""
        xrayR.RTime = ""
        xrayR.YeonNO = ""
        xrayR.Readings = ""
        xrayR.DoctorName = ""
        xrayR.Meonheo = ""
        xrayR.Kwamok = ""
        xrayR.KwamokMyung = ""
        xrayR.hosName = ""
        xrayR.hosTel = ""
        xrayR.rtf = ""
    End Sub

    Private Sub frmReading_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadChk = True
    End Sub

    ''' <summary>
    ''' The form is reloaded only when ReadingSave returns True, so after a save the grid shows what
    ''' was just written.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If ReadingSave() Then
            Msg("저장이 완료 되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Call Me.readingLoad()
        End If
    End Sub


    ''' <summary>
    ''' Printing happens only after a successful save.
    ''' </summary>
    Private Sub btn_Print_Click(sender As Object, e As EventArgs)
        If ReadingSave() Then
            ReadingPrint()
        End If
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Call ReadingDelete()
    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' msgstr is passed to the late-bound Sosearch call and read again afterwards. When it is not
    ''' blank, Mid(msgstr, 3) drops its first two characters and the rest is trimmed before it goes
    ''' to JNSOResult. For example, "01 chest clear" becomes "chest clear".
    ''' </summary>
    Private Sub btn_sSoResult_Click(sender As Object, e As EventArgs) Handles btn_sSoResult.Click
        Dim Obj As Object = New Object
        Dim msgstr As String = ""

        Obj = DllReflection("cspSeek.dll", "clsSeek")
        Call Obj.Sosearch(WSREC, DbConnection, "1", msgstr)

        If Trim(msgstr) <> "" Then
            msgstr = Trim(Mid(msgstr, 3))
            JNSOResult(msgstr)
        End If

    End Sub

    ''' <summary>
    ''' Passes the trimmed plain text of the editor, not its RTF, to the late-bound Soapp call with
    ''' mode 1.
    ''' </summary>
    Private Sub btn_sSoSave_Click(sender As Object, e As EventArgs) Handles btn_sSoSave.Click
        Dim Obj As Object = New Object
        Dim msgstr As String = ""

        msgstr = Trim(txt_Reading.Text)

        Obj = DllReflection("cspKicho.dll", "clsKicho")
        Call Obj.Soapp(WSREC, DbConnection, msgstr, 1)

    End Sub

    ''' <summary>
    ''' A blank reading is refused before any cell is touched.
    ''' </summary>
    Private Sub btn_sOK_Click(sender As Object, e As EventArgs) Handles btn_sOK.Click
        Dim Readings As String = Trim(txt_Reading.Text)

        If Trim(Readings) = "" Then
            Msg("판독내용이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim rtf As String = txt_Reading.Rtf

        ' Marks the active row in column C and stores both the plain text and the RTF. The date is
        ' stored as yyyyMMdd, and the time has its colons removed, so "14:30" becomes "1430".
        With sprReading.Sheets(0)
            .Cells(.ActiveRowIndex, .Columns("C").Index).Value = True
            .Cells(.ActiveRowIndex, .Columns("Readings").Index).Value = Readings
            .Cells(.ActiveRowIndex, .Columns("rtf").Index).Value = rtf

            .Cells(.ActiveRowIndex, .Columns("판독일자").Index).Value = dtp_Rymd.Value.ToString("yyyyMMdd")
            .Cells(.ActiveRowIndex, .Columns("판독시간").Index).Value = tdb_RTime.Text?.Replace(":", "")?.Trim()
        End With

        ' Moves back to the list tab and locks the editor tab until another row is opened.
        tab_main.Tabs(0).Enabled = True
        tab_main.Tabs(1).Enabled = False
        tab_main.SelectedTabIndex = 0

        Call ReadingsInput()
    End Sub

    Private Sub btn_sDelet_Click(sender As Object, e As EventArgs) Handles btn_sDelet.Click
        ' Unmarks the active row and empties its text and RTF. The stored date and time cells are
        ' left as they are.
        With sprReading.Sheets(0)
            .Cells(.ActiveRowIndex, .Columns("C").Index).Value = False
            .Cells(.ActiveRowIndex, .Columns("Readings").Index).Value = ""
            .Cells(.ActiveRowIndex, .Columns("rtf").Index).Value = ""
        End With

        tab_main.Tabs(0).Enabled = True
        tab_main.Tabs(1).Enabled = False
        tab_main.SelectedTabIndex = 0

        Call ReadingsInput()
    End Sub

    ''' <summary>
    ''' Only switches back to the list tab; the grid row is not changed.
    ''' </summary>
    Private Sub btn_sCancel_Click(sender As Object, e As EventArgs) Handles btn_sCancel.Click
        tab_Reading0.Enabled = True
        tab_Reading1.Enabled = False
        tab_main.SelectedTabIndex = 0

        Call ReadingsInput()
    End Sub

    Private Sub sprReading_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReading.CellDoubleClick
        With sprReading.Sheets(0)
            ' Rows with a blank exam code are ignored.
            If Trim(.Cells(e.Row, .Columns("검사코드").Index).Value) = "" Then Exit Sub

            Dim ysMyung As String = Trim(.Cells(e.Row, .Columns("검사명칭").Index).Value)
            Dim Readings = .Cells(e.Row, .Columns("Readings").Index).Value

            ' If(value, "") turns an empty cell into "", so getDate falls back to its
            ' CDate(Nothing) default.
            Dim ToDay As Date = getDate(If(.Cells(e.Row, .Columns("판독일자").Index).Value, ""), CDate(Nothing))
            Dim Time As Date = getDate(If(.Cells(e.Row, .Columns("판독시간").Index).Value, ""), CDate(Nothing))

            ' Stored values are used only when both the date and the time parse. Otherwise both
            ' are reset to now. In that case the time text has no colon, while a stored time is
            ' shown as HH:mm.
            If ToDay <> CDate(Nothing) AndAlso Time <> CDate(Nothing) Then
                dtp_Rymd.Value = ToDay
                tdb_RTime.Text = Time.ToString("HH:mm")
            Else
                dtp_Rymd.Value = Now
                tdb_RTime.Text = Now.ToString("HHmm")
            End If

            Call PandokInput(ysMyung, Readings)
        End With
    End Sub

    Public Sub PandokInput(ByVal ysMyung As String, ByVal Readings As String)
        ' An empty exam name leaves the tabs unchanged.
        If ysMyung = "" Then Exit Sub

        tab_main.Tabs(0).Enabled = False
        tab_main.Tabs(1).Enabled = True
        tab_main.SelectedTabIndex = 1

        Call ReadingInput(ysMyung, Readings)

        ' Puts the caret after the loaded text so that typing appends to it.
        txt_Reading.SelectionStart = Len(txt_Reading.Text) + 1
        txt_Reading.Focus()

    End Sub

    Public Sub Environment_Setting()
        lab_Chart.Text = xrayR.Chart
        YuhyungLabel.Text = xrayR.Yuhyung
        lab_Suname.Text = xrayR.Suname
        lab_SexAge.Text = xrayR.Sex & "/" & xrayR.Nai
        ' xrayR.Ymd is parsed and shown as yyyy-MM-dd in both the label and the picker.
        Dim outDate As String = getDate(xrayR.Ymd, CDate(Nothing)).ToString("yyyy-MM-dd")

        JrymdLabel.Text = outDate
        CymdDatePicker.Text = outDate
        dtp_Rymd.Value = Now
        tdb_RTime.Text = Format(Now, "HHmm")
        ' The doctor combo is filled for the exam date. Its text is then set to the stored code
        ' followed by the doctor name looked up for that date.
        Call cspModCommon.modCommon.ComboSet_Doctor(cmbPandokJinchal, xrayR.Ymd, False, False, False)

        cmbPandokJinchal.Text = xrayR.PandokJinchal & " " & jinchalMyungSeek(xrayR.PandokJinchal, xrayR.Ymd, "")

        ' Users whose Bu code is "06" cannot change the reading doctor.
        If mUsrR.Bu = "06" Then
            cmbPandokJinchal.Enabled = False
        End If

    End Sub

    Public Function readingLoad() As Boolean

        ' The header is filled before XrayLoad, so it is shown even when the load then stops with
        ' the no-orders message.
        Call Environment_Setting()

        If XrayLoad() = False Then
            Call Msg("저장된 방사선 처방이 없습니다.!! 저장후 작업하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Call InjukCheck()

        Call ReadingRead()
        Call ReadingDisplay()

        Call historyLoad()

        Return True
    End Function

    Private Sub historyLoad()
        Me.sprHis.Sheets(0).RowCount = 0

        ' The chart number is escaped before being placed in the SQL text. Rows whose bre_dc is
        ' '1' are left out, and the newest dates come first.
        Dim sQuery As String = String.Format(" SELECT bre_ymd, bre_yscode, bre_myung, bre_result FROM breport 
                 WHERE bre_chart = '{0}' 
                 AND bre_dc <> '1' 
                 ORDER BY bre_ymd DESC, bre_num, bre_auto ", MySqlHelper.EscapeString(xrayR.Chart & ""))

        Dim DataTable As DataTable = My_SELECT(DbConnection, sQuery, WSREC.DBDir)

        If DataTable.Rows.Count > 0 Then
            With sprHis.Sheets(0)
                Dim i As Integer = -1
                .RowCount = DataTable.Rows.Count

                Dim befYmd As String = ""

                For Each dr As DataRow In DataTable.Rows
                    i += 1

                    Dim ymd As String = Trim(dr("bre_ymd") & "")

                    ' The date is written only on the first row of each run of equal dates. For
                    ' example, three reports sharing one date show that date once, on the top row.
                    If befYmd <> ymd Then .Cells(i, .Columns("일자").Index).Value = sFormat(ymd, "0000-00-00")

                    befYmd = ymd

                    .Cells(i, .Columns("코드").Index).Value = Trim(dr("bre_yscode") & "")
                    .Cells(i, .Columns("명칭").Index).Value = Trim(dr("bre_myung") & "")
                    .Cells(i, .Columns("결과").Index).Value = Trim(dr("bre_result") & "")

                    ' Each row is resized to fit its result text.
                    .Rows(i).Height = .GetPreferredRowHeight(i)
                Next

            End With
        End If

        DataTable.Dispose()
    End Sub
End Class
