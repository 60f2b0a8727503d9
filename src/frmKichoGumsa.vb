' Shows the basic-exam records for one chart in a FarPoint spreadsheet, lets the user edit them
' with keyboard and click shortcuts, prints them, and draws them as a chart. listLoad queries
' KcData for the chosen date range and fills the sheet. The ten check boxes chkC through chkL are
' labelled from the WSREC KichoGum0–9 settings and filter which value columns appear in either of
' two charts: a FarPoint chart drawn inside the sheet (GraphView) or a DevExpress chart in
' pnlGraphNew (NewGraphByDev). The form registers itself with KichoGumsaLink so that LoadData can
' push a new record in, and it saves the sheet through frmSkCodes.KcSave when it closes.
Imports DevExpress.XtraCharts
Imports FarPoint.Win.Chart
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Chart
Imports FarPoint.Win.Spread.Model
Imports cspModCommon

''' <summary>
''' Implements IKichoGumsaListener, so the shared KichoGumsaLink instance can call LoadData on this
''' form while it is registered, from the constructor until the Disposed handler runs.
''' </summary>
Public Class frmKichoGumsa
    Implements cspModCommon.IKichoGumsaListener

    Private Structure KcValueRecord
        Dim Ymd As String
        Dim Time As String
        Dim Value() As String
    End Structure

    Dim SprSheet As FarPoint.Win.Spread.SheetView
    Public kgUsrR As cspVarSetup.clsVarSetup.userRecord
    Public JR As cspCalculateStructure.clsCalculateStructure.jrRecord
    Public kgUserID As String
    ''' <summary>
    ''' Key under which LoadLayout restores and btnLocation_Click saves this form's layout.
    ''' </summary>
    Const key As String = "ComPublic.KichoGumsa"
    ''' <summary>
    ''' Stays False until frmKichoGamsa_Load has filled the sheet. GraphView and NewGraphByDev do
    ''' nothing while it is False, so check-box events raised during construction build no chart.
    ''' </summary>
    Private FormLoadChk As Boolean = False

    ''' <summary>
    ''' formDisposeAction is kept only by the Disposed handler and runs after the listener is
    ''' removed, so the caller learns when the form is gone.
    ''' </summary>
    Public Sub New(tJR As cspCalculateStructure.clsCalculateStructure.jrRecord, tUsrR As cspVarSetup.clsVarSetup.userRecord, formDisposeAction As Action)

        ' 메서드 호출은 InitializeComponent에 필요합니다.
        InitializeComponent()

        cspModComSpread.modComSpread.SpreadSetCursor(Me)
        ' The saved layout is applied before the date pickers and sheet are set, so the default
        ' date range below always overrides whatever the layout holds.
        Call cspModCommon.modCommon.LoadLayout(Me, key)

        JR = tJR
        kgUsrR = tUsrR
        kgUserID = tUsrR.ID
        ' The default search range is the month ending today. listLoad turns both ends into
        ' yyyyMMdd text and compares them inclusively.
        dtpSymd.Value = DateTime.Now.AddMonths(-1)
        dtpEymd.Value = DateTime.Now
        sprKC.Sheets(0).RowCount = 0
        ' From here on KichoGumsaLink can call LoadData on this form. The Disposed handler below
        ' undoes this registration.
        cspModCommon.KichoGumsaLink.Instance.AddListener(Me)

        AddHandler Me.Disposed, Sub(o, a)
                                    cspModCommon.KichoGumsaLink.Instance.RemoveListener(Me)
                                    formDisposeAction()
                                End Sub
    End Sub

    ''' <summary>
    ''' Saves before Dispose, because KcSave reads sprKC.Sheets(0), which must still exist. Dispose
    ''' then fires the Disposed handler set up in the constructor.
    ''' </summary>
    Private Sub frmKichoGamsa_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmSkCodes.KcSave(sprKC.Sheets(0), JR.Chart, JR.Yuhyung, kgUserID)
        Me.Dispose()
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Call listLoad()
    End Sub

    ''' <summary>
    ''' Column headers are set first because listLoad, the key handlers and the chart code all find
    ''' columns by their header tags ("검사일자", "시간", the kc tags). FormLoadChk is raised last, so
    ''' chart building is allowed only once data is present.
    ''' </summary>
    Private Sub frmKichoGamsa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        KcData.View.SetColumnHeader(sprKC.Sheets(0))
        Call listLoad()
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Doubles every backslash and single quote so a value can sit inside a quoted SQL literal.
    ''' Nothing becomes an empty string. For example, a value of a'b becomes a''b.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reloads sheet 0 from KcData for the current JR.Chart and date range. It runs at load, on
    ''' search, on LoadData and whenever the in-sheet graph is switched off.
    ''' </summary>
    Sub listLoad()
        ' Only an aSelect value of exactly "1" allows the query. Any other value shows the message
        ' and leaves the sheet as it was.
        If kgUsrR.aSelect <> "1" Then
            Call modCommon.Msg(kgUsrR.Name & "님은 `조회`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        With sprKC.Sheets(0)
            .RowCount = 0
            ' The rows come back sorted by kc_ymd and then kc_kctime, so the sheet is in time
            ' order. GraphView relies on this order for its category labels.
            Dim result As List(Of KcModel) = KcData.GetList("*", $"AND kc_chart = '{SqlText(JR.Chart)}' AND kc_ymd >= '{dtpSymd.Value:yyyyMMdd}' AND kc_ymd <= '{dtpEymd.Value:yyyyMMdd}' ORDER BY kc_ymd, kc_kctime")
            ' RowCount is set to the number of results before SetSheetData writes them. An empty
            ' result leaves zero rows.
            .RowCount = result.Count
            KcData.View.SetSheetData(sprKC.Sheets(0), result)
            SetCheckBox()
        End With
    End Sub

    ''' <summary>
    ''' Reads the settings fields KichoGum0 to KichoGum9 from WSREC by name through reflection.
    ''' Index i labels ChkArr(i), so KichoGum0 goes to chkC and KichoGum9 goes to chkL.
    ''' </summary>
    Private Sub SetCheckBox()
        For i As Integer = 0 To 9
            Dim KichoGumName As String = Trim(CsReflection.GetStructValue(Of cspVarSetup.clsVarSetup.SuRec)(modCommon.WSREC, $"KichoGum{i}"))
            ChkArr(i).Text = KichoGumName
            ' A box whose setting is blank is hidden, so only configured items can be chosen as
            ' chart filters.
            ChkArr(i).Visible = KichoGumName <> ""
        Next
    End Sub

#Region "스프레드이벤트"
    ''' <summary>
    ''' A left click on an empty exam-date cell in the first row stamps the current date and time.
    ''' Row 0 is the row the Insert key adds new rows into when the cursor is at the top.
    ''' </summary>
    Private Sub sprKC_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprKC.CellClick
        If (sprKC.ActiveSheetIndex = 0 And e.Button = Windows.Forms.MouseButtons.Left) Then
            Dim getColIdx = Function(ColHeaderTag As String)
                                Return sprKC.Sheets(0).Columns(ColHeaderTag).Index
                            End Function
            With sprKC.Sheets(0)
                If e.Row = 0 And e.Column = getColIdx("검사일자") And Trim(.Cells(e.Row, e.Column).Text) = "" Then
                    ' The date is written as yyyy-MM-dd text, while the time column receives the
                    ' full DateTime value.
                    .Cells(e.Row, e.Column).Value = Format(DateTime.Now, "yyyy-MM-dd")
                    .Cells(e.Row, getColIdx("시간")).Value = DateTime.Now
                    ' Cancelling the click keeps the spread from placing focus on the clicked
                    ' cell. Focus then moves two columns right, past the time column, to the first
                    ' value column.
                    e.Cancel = True
                    .SetActiveCell(e.Row, e.Column + 2)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for sheet 0. Enter moves through the row and starts a new one, Delete
    ''' hides a row, and Insert opens a blank row above the cursor.
    ''' </summary>
    Private Sub sprKC_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles sprKC.DialogKey
        Dim sheet As FarPoint.Win.Spread.SheetView = sprKC.ActiveSheet
        Dim Crow, Ccol As Integer
        Dim getColIdx = Function(ColHeaderTag As String)
                            Return sheet.Columns(ColHeaderTag).Index
                        End Function
        Crow = sheet.ActiveRowIndex
        Ccol = sheet.ActiveColumnIndex

        If sprKC.ActiveSheetIndex = 0 Then
            Select Case e.KeyCode
                Case Keys.Enter
                    Select Case Ccol
                        Case getColIdx("검사일자")
                            ' Same stamping as the click handler but only on Enter, and here the
                            ' date cell gets a DateTime rather than formatted text.
                            If Crow = 0 And Trim(sheet.Cells(Crow, getColIdx("검사일자")).Text) = "" Then
                                sheet.Cells(Crow, getColIdx("검사일자")).Value = DateTime.Now
                                sheet.Cells(Crow, getColIdx("시간")).Value = DateTime.Now
                            End If
                            ' Focus moves two columns on every Enter in the date column, even when
                            ' the date was already filled, so the time column is skipped.
                            sheet.SetActiveCell(Crow, Ccol + 2)
                        Case getColIdx("시간")
                            If sheet.Cells(Crow, getColIdx("시간")).Text = "" Then
                                sheet.Cells(Crow, getColIdx("시간")).Value = DateTime.Now
                            End If
                        Case getColIdx("UserName")
                        Case Else
                            ' The tag of the next column decides where Enter goes. A blank tag or
                            ' "UserName" means the last value column has been reached, so focus
                            ' wraps to the next row's date cell.
                            Dim Tag As String = Trim(sheet.Columns(Ccol + 1).Tag)
                            If Tag = "" Or Tag = "UserName" Then
                                ' Enter on the last row adds a row first, so the sheet grows one
                                ' row at a time while the user types. For example, with 5 rows and
                                ' the cursor in row 4, RowCount becomes 6 and focus goes to row 5.
                                If Crow + 1 >= sheet.RowCount Then
                                    sheet.RowCount += 1
                                End If
                                sheet.SetActiveCell(Crow + 1, getColIdx("검사일자"))
                            Else
                                sheet.SetActiveCell(Crow, Ccol + 1)
                            End If

                    End Select

                Case Keys.Delete
                    ' The row is only hidden, not removed, so it stays in the sheet that KcSave
                    ' receives on close.
                    sheet.Rows(Crow).Visible = False
                Case Keys.Insert
                    ' A new row is inserted only when the sheet is empty or the current row
                    ' already has an exam date. This keeps the user from stacking several blank
                    ' rows.
                    If sheet.RowCount = 0 OrElse Trim(sheet.Cells(Crow, getColIdx("검사일자")).Value) <> "" Then
                        ' ActiveRowIndex is -1 when nothing is active, such as on an empty sheet,
                        ' so the row is added at the top.
                        If Crow = -1 Then Crow = 0
                        sheet.AddRows(Crow, 1)
                    End If
            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Prints the sheet, or only the in-sheet chart when chkGraph is checked. The sheet's row count
    ''' is adjusted first so the chart fits a single page.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If sprKC.Sheets(0).RowCount = 0 Then
            Call modCommon.Msg("출력할 데이터가 없습니다!!")
            Exit Sub
        End If

        If chkGraph.Checked Then
            With sprKC.ActiveSheet
                If .RowCount = 0 Then Exit Sub
                ' With 30 rows or fewer the sheet is padded to 30 rows. With more, it is cut back
                ' to the last row that holds data. For example, 40 rows with data ending at index
                ' 35 leave 36 rows.
                If .Rows.Count <= 30 Then
                    .Rows.Count = 30
                Else
                    .Rows.Count = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                End If
                ' Chart height follows the row count: more than 33 rows gives 700, 33 gives 660,
                ' 32 gives 640, and anything below 32 gives 620. A padded 30-row sheet therefore
                ' always gets 620.
                If .Rows.Count > 33 Then
                    DirectCast(.Charts(0), ChartShape).Rectangle = New Rectangle(0, 0, 1040, 700)
                ElseIf .Rows.Count = 33 Then
                    DirectCast(.Charts(0), ChartShape).Rectangle = New Rectangle(0, 0, 1040, 660)
                ElseIf .Rows.Count = 32 Then
                    DirectCast(.Charts(0), ChartShape).Rectangle = New Rectangle(0, 0, 1040, 640)
                ElseIf .Rows.Count < 32 Then
                    DirectCast(.Charts(0), ChartShape).Rectangle = New Rectangle(0, 0, 1040, 620)
                End If
                .ColumnHeader.Visible = False
                .RowHeader.Visible = False
            End With
        Else
            ' Printing without the graph option drops any chart still attached to the sheet, so
            ' only the grid is printed.
            sprKC.Sheets(0).Charts.Clear()
        End If
        If Trim(kgUsrR.aPrint) <> "1" Then
            Call modCommon.Msg(kgUsrR.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If
        Dim sPgtit, SHeader, Title As String
        sPgtit = Format(DateTime.Now, "yyyy-MM-dd")

        Dim tstring, tstring2 As String
        ' These are FarPoint print-header codes. /fn sets the font name, /fz the size, /fb /fi /fu
        ' /fk turn bold, italic, underline and strikeout off, and /fs stores the setting as font
        ' number 1 or 2 for reuse.
        tstring = "/fn""돋움""/fz""20""/fb0/fi0/fu0/fk0/fs1"
        tstring2 = "/fn""돋움""/fz""10""/fb0/fi0/fu0/fk0/fs2"
        If chkGraph.Checked Then
            ' /c centres the title and each /n starts a new line, which leaves blank space under
            ' the title.
            Title = "/c" & tstring & "【  기 초 검 사 (그 래 프) 출 력 】" & "/n /n "
        Else
            Title = "/c" & tstring & "【  기 초 검 사 출 력 】" & "/n /n "
        End If

        ' /l aligns the print date and patient fields to the left, and /r puts the page number
        ' (/p) on the right of the same line.
        SHeader = "/l" & tstring2 & "출력일자 : " & sPgtit & "     차트번호 : " & JR.Chart & "-" & JR.Yuhyung & "     수진자명 : " & JR.Suname & "     진료실 : " & JR.Jinchal & "/r#Page : /p/n "
        Call SpreadPrint(sprKC, sprKC.ActiveSheetIndex, Title, SHeader)

    End Sub

    ''' <summary>
    ''' Asks the user to confirm, then sets up PrintInfo for nSheet and opens a print preview. The
    ''' title and header strings are joined into one header.
    ''' </summary>
    Friend Sub SpreadPrint(Fpspread As FarPoint.Win.Spread.FpSpread,
                         nSheet As Integer,
                         Title As String,
                         Header As String,
                         Optional LandScape As Boolean = False,
                         Optional RowHeaderVisible As PrintHeader = PrintHeader.UseDefault,
                         Optional ColHeaderVisible As PrintHeader = PrintHeader.UseDefault)

        Dim objDr As DialogResult

        objDr = cspModCommon.modCommon.Msg("출력하시겠습니까?", MessageBoxButtons.YesNo)

        If objDr = DialogResult.No Then
            Exit Sub
        End If

        ' The margins and header are written to the sheet's own PrintInfo, so they stay on the
        ' sheet after this call.
        With Fpspread.Sheets(nSheet).PrintInfo
            .Margin.Left = 10
            .Margin.Right = 10
            .Margin.Top = 20
            .Margin.Bottom = 20

            .Header = Title & Header
            ' The page is always set to landscape, whatever LandScape is passed.
            .Orientation = PrintOrientation.Landscape
            .Centering = Centering.Horizontal      'Centering
            .UseSmartPrint = True

            Dim rules As SmartPrintRulesCollection = New SmartPrintRulesCollection
            ' Smart print tries scale factors from 1.0 down to 0.6 in steps of 0.01 until the
            ' sheet fits. With a width limit of one page and a height limit of 1000 pages, this in
            ' effect forces the width onto one page.
            rules.Add(New ScaleRule(ResetOption.All, 1.0F, 0.6F, 0.01F))
            .SmartPrintRules = rules
            .SmartPrintPagesWide = 1
            .SmartPrintPagesTall = 1000
            ' In graph mode only the first page is printed, which is the page that btnPrint_Click
            ' sized the chart to fill.
            If chkGraph.Checked Then
                .PrintType = PrintType.PageRange
                .PageStart = 1
                .PageEnd = 1
            Else
                .PrintType = PrintType.All
            End If

            ' SafePrint shows a preview instead of sending the job straight to the printer.
            .Preview = True
            Fpspread.SafePrint(Fpspread, nSheet)

        End With

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a new array of the ten filter boxes on every call. The order C to L matches KichoGum0
    ''' to KichoGum9 and the chk(0–9) function.
    ''' </summary>
    Private ReadOnly Property ChkArr As DevComponents.DotNetBar.Controls.CheckBoxX()
        Get
            Return {chkC, chkD, chkE, chkF, chkG, chkH, chkI, chkJ, chkK, chkL}
        End Get
    End Property
    ''' <summary>
    ''' Handles chkGraph and all ten filter boxes. Every change refreshes the sheet state and then
    ''' rebuilds the in-sheet chart through GraphView(1).
    ''' </summary>
    Private Sub chkGraph_CheckedChanged(sender As Object, e As EventArgs) Handles chkK.CheckedChanged, chkJ.CheckedChanged, chkI.CheckedChanged, chkG.CheckedChanged, chkH.CheckedChanged, chkF.CheckedChanged, chkE.CheckedChanged, chkD.CheckedChanged, chkGraph.CheckedChanged, chkL.CheckedChanged, chkC.CheckedChanged
        With sprKC.Sheets(0)
            ' In graph mode the headers are hidden so the chart covers the grid, and the
            ' DevExpress panel is hidden so the two charts never show at once.
            If chkGraph.Checked Then
                pnlGraphNew.Visible = False
                ' With more than 30 rows the vertical scroll bar is forced on, so rows beyond the
                ' chart area can still be reached.
                If .Rows.Count > 30 Then sprKC.VerticalScrollBarPolicy = ScrollBarPolicy.Always
                .ColumnHeader.Visible = False
                .RowHeader.Visible = False
            Else
                .ColumnHeader.Visible = True
                .RowHeader.Visible = True
                ' Switching the graph off clears all rows and reloads from the database, so any
                ' unsaved edits in the sheet are lost.
                .Rows.Count = 0
                Call listLoad()
            End If
        End With
        Call GraphView(1)
    End Sub
    ''' <summary>
    ''' Removes the current in-sheet chart and, when chkGraph is checked, builds a FarPoint line
    ''' chart over the value columns C to L of sheet 0. The index argument chooses the layout, and
    ''' only 1 builds anything.
    ''' </summary>
    Private Sub GraphView(index As Integer)
        If FormLoadChk Then
            Dim Header As String() = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L"}
            ' Gives the position of the first checked filter box, or -1 when none is checked. A
            ' value of -1 turns off filtering so that every configured column is charted.
            Dim iresult As Integer = Array.IndexOf({chkC.Checked, chkD.Checked, chkE.Checked, chkF.Checked, chkG.Checked, chkH.Checked, chkI.Checked, chkJ.Checked, chkK.Checked, chkL.Checked}, True)
            With sprKC.Sheets(0)
                ' Exit For removes only the first chart. The sheet therefore keeps at most one
                ' chart as long as every chart is added through this method.
                For Each ObjChart As Object In .Charts
                    .Charts.Remove(ObjChart)
                    Exit For
                Next
                If chkGraph.Checked Then
                    Dim Objls As New FarPoint.Win.Chart.StackedLineSeries
                    Dim Objls1 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls2 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls3 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls4 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls5 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls6 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls7 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls8 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls9 As New FarPoint.Win.Chart.LineSeries
                    Dim Objls10 As New FarPoint.Win.Chart.LineSeries
                    Dim iLastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                    ' Columns 0 and 1 hold date and time. j runs from 2 to 11, which maps through
                    ' Header to the letters C to L and to Objls1 to Objls10.
                    Dim j As Integer = 2   '첫번째 데이터-검사일자, 시간은 제외함
                    Do
                        ' A blank header text ends the scan early. The columns after it get no
                        ' data source but can still be added below.
                        Dim Temp As String = Trim(.ColumnHeader.Cells(0, j).Value)
                        If Temp = "" Then
                            Exit Do
                        End If
                        If iresult > -1 Then
                            Dim bln As Boolean = False
                            For i As Integer = 0 To UBound(ChkArr)
                                If ChkArr(i).Checked Then
                                    ' Here a checked box selects a column when its Tag equals the
                                    ' column letter. For example, a box tagged "E" keeps column E,
                                    ' which is j = 4.
                                    If Trim(ChkArr(i).Tag) = Header(j) Then
                                        bln = True
                                    End If
                                End If
                            Next

                            If bln = False Then GoTo NextIteration

                        End If


                        Select Case Header(j)
                            Case "C"
                                Objls1.SeriesName = Temp
                                ' The range runs from row 1 to iLastRow on the "기초검사" sheet. For
                                ' example, iLastRow 12 gives "기초검사!$C$1:$C$12".
                                Objls1.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "D"
                                Objls2.SeriesName = Temp
                                Objls2.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "E"
                                Objls3.SeriesName = Temp
                                Objls3.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "F"
                                Objls4.SeriesName = Temp
                                Objls4.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "G"
                                Objls5.SeriesName = Temp
                                Objls5.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "H"
                                Objls6.SeriesName = Temp
                                Objls6.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "I"
                                Objls7.SeriesName = Temp
                                Objls7.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "J"
                                Objls8.SeriesName = Temp
                                Objls8.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "K"
                                Objls9.SeriesName = Temp
                                Objls9.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                            Case "L"
                                Objls10.SeriesName = Temp
                                Objls10.Values.DataSource = New SeriesDataField(sprKC, Temp, String.Concat("기초검사!$", Header(j), "$1:$", Header(j), "$", CStr(iLastRow)))

                        End Select
NextIteration:
                        j += 1
                    Loop Until j > 11

                    ' A series is added to the plot area when its KichoGum setting is non-blank,
                    ' not when its column passed the filter. A filtered-out column is still added,
                    ' just with no data source.
                    Dim scategorys As New YPlotArea
                    If cspModCommon.modCommon.WSREC.KichoGum0 <> "" Then
                        scategorys.Series.Add(Objls1)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum1 <> "" Then
                        scategorys.Series.Add(Objls2)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum2 <> "" Then
                        scategorys.Series.Add(Objls3)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum3 <> "" Then
                        scategorys.Series.Add(Objls4)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum4 <> "" Then
                        scategorys.Series.Add(Objls5)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum5 <> "" Then
                        scategorys.Series.Add(Objls6)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum6 <> "" Then
                        scategorys.Series.Add(Objls7)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum7 <> "" Then
                        scategorys.Series.Add(Objls8)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum8 <> "" Then
                        scategorys.Series.Add(Objls9)
                    End If

                    If cspModCommon.modCommon.WSREC.KichoGum9 <> "" Then
                        scategorys.Series.Add(Objls10)
                    End If

                    scategorys.XAxis.Title = vbCrLf & "[ 시간 ]"
                    scategorys.YAxes(0).Title = "[ 수치 ]"
                    scategorys.YAxes(0).MajorGridLine = New SolidLine(Drawing.Color.Crimson, 1.0!)

                    ' The legend is anchored at 98% across and halfway down the chart, aligned on
                    ' its right edge and vertical centre.
                    Dim category As New LegendArea
                    category.Location = New PointF(0.98!, 0.5!)
                    category.AlignmentX = 1.0!
                    category.AlignmentY = 0.5!

                    Select Case index
                        Case 1
                            Dim graph As New FarPoint.Win.Spread.Chart.SpreadChart
                            graph.Model.PlotAreas.Add(scategorys)
                            graph.Model.LegendAreas.Add(category)

                            ' Every series gets the same category labels, and their density
                            ' depends on the last data row. Up to index 8 the label is the full
                            ' date text plus time on a second line. From 9 to 19 it is the last
                            ' five characters of the date plus time. At 20 and above it is just
                            ' the row number counted from 1.
                            For Each series As LineSeries In graph.Model.PlotAreas(0).Series
                                series.CategoryNames.DataSource = Nothing
                                If (.GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 9) Then
                                    For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                                        Dim timekey As String = Trim(.Cells(i, 0).Value)
                                        timekey = timekey & vbCrLf & Trim(.Cells(i, 1).Value)
                                        series.CategoryNames.Add(timekey)
                                    Next
                                ElseIf (.GetLastNonEmptyRow(NonEmptyItemFlag.Data) >= 9) And (.GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 20) Then
                                    For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                                        ' For a yyyy-MM-dd date this keeps only the MM-dd part,
                                        ' which shortens the labels when there are more points.
                                        Dim timekey As String = Strings.Right(.Cells(i, 0).Value, 5)
                                        timekey = timekey & vbCrLf & Trim(.Cells(i, 1).Value)
                                        series.CategoryNames.Add(timekey)
                                    Next
                                Else
                                    For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                                        Dim timekey As String = CStr(i + 1)
                                        series.CategoryNames.Add(timekey)
                                    Next
                                End If
                            Next
                            ' The initial size matches the 620 height used for sheets of 31 rows
                            ' or fewer. btnPrint_Click resizes Charts(0) again before printing.
                            DirectCast(graph, ChartShape).Rectangle = New Rectangle(0, 0, 1064, 620)
                            graph.SheetName = "Sheet1"
                            .Charts.Add(graph)
                    End Select
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Called by KichoGumsaLink. It replaces JR and re-queries, so the sheet follows the newly
    ''' given record without reopening the form.
    ''' </summary>
    Public Sub LoadData(tJR As cspCalculateStructure.clsCalculateStructure.jrRecord) Implements cspModCommon.IKichoGumsaListener.LoadData
        JR = tJR
        listLoad()
    End Sub

    ''' <summary>
    ''' Stores the current window layout under key, which the constructor's LoadLayout call reads
    ''' back the next time the form opens.
    ''' </summary>
    Private Sub btnLocation_Click(sender As Object, e As EventArgs) Handles btnLocation.Click
        Call cspModCommon.modCommon.SaveLayout(Me, key)
    End Sub

    ''' <summary>
    ''' Checking the box builds the DevExpress chart once. Unchecking it clears the panel and then
    ''' unchecks all ten filter boxes.
    ''' </summary>
    Private Sub chkGraphDev_CheckedChanged(sender As Object, e As EventArgs) Handles chkGraphDev.CheckedChanged
        If chkGraphDev.Checked Then
            NewGraphByDev()
        Else
            pnlGraphNew.Controls.Clear()
            pnlGraphNew.Visible = False
            For i As Integer = 0 To 9
                ' Each uncheck raises chkGraph_CheckedChanged, which reloads or rebuilds the
                ' in-sheet chart, so this loop can trigger up to ten refreshes.
                chk(i).Checked = False
            Next
        End If
    End Sub


    ''' <summary>
    ''' Builds a DevExpress line chart in pnlGraphNew from a fresh query. The columns come from the
    ''' sheet headers, and the values come from the database, not from the cells, so unsaved edits
    ''' are not charted.
    ''' </summary>
    Private Sub NewGraphByDev()
        If FormLoadChk Then
            Dim Header As String() = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L"}
            Dim Header_data As String() = {"kc1", "kc2", "kc3", "kc4", "kc5", "kc6", "kc7", "kc8", "kc9", "kc10"}
            ' As in GraphView, -1 means no box is checked and every tagged column is taken.
            Dim iresult As Integer = Array.IndexOf({chkC.Checked, chkD.Checked, chkE.Checked, chkF.Checked, chkG.Checked, chkH.Checked, chkI.Checked, chkJ.Checked, chkK.Checked, chkL.Checked}, True)

            Dim selectedColumns As New List(Of String)
            Dim selectedColumnsHeader As New List(Of String)
            Dim i As Integer
            With sprKC.Sheets(0)
                Dim j As Integer = 2 '첫번째 데이터-검사일자, 시간은 제외함
                Do
                    Dim temp As String = Trim(.ColumnHeader.Cells(0, j).Value)
                    If temp = "" Then
                        Exit Do
                    End If
                    ' A column is charted only if it has a tag. The tag, such as kc1, names both
                    ' the KcModel field and the series colour.
                    Dim ColumnTag As String = Trim(.Columns(j).Tag)

                    If ColumnTag <> "" Then
                        If iresult > -1 Then
                            Dim bln As Boolean = False
                            For i = 0 To UBound(ChkArr)
                                If ChkArr(i).Checked Then
                                    ' Unlike GraphView, here a box's Tag is compared with "kc1" to
                                    ' "kc10" by column position, where j = 2 maps to kc1.
                                    If Trim(ChkArr(i).Tag) = Header_data(j - 2) Then
                                        bln = True
                                    End If
                                End If
                            Next
                            If bln = False Then GoTo NextIteration
                        End If
                        selectedColumns.Add(ColumnTag)
                        selectedColumnsHeader.Add(temp)
                    End If
NextIteration:
                    j += 1
                Loop Until j > 11
            End With

            ' This is the same filter and order as listLoad, so the points follow date and then
            ' time.
            Dim DataList As List(Of KcModel) = KcData.GetList("*", $"AND kc_chart = '{SqlText(JR.Chart)}' AND kc_ymd >= '{dtpSymd.Value:yyyyMMdd}' AND kc_ymd <= '{dtpEymd.Value:yyyyMMdd}' ORDER BY kc_ymd, kc_kctime")

            pnlGraphNew.Visible = True
            pnlGraphNew.Dock = DockStyle.Fill
            Dim XListymd As New List(Of String)

            Dim YListChildren(selectedColumns.Count - 1) As List(Of Double)
            Dim YList_kc1 As New List(Of Double)
            Dim YList_kc2 As New List(Of Double)
            Dim YList_kc3 As New List(Of Double)
            Dim YList_kc4 As New List(Of Double)
            Dim YList_kc5 As New List(Of Double)
            Dim YList_kc6 As New List(Of Double)
            Dim YList_kc7 As New List(Of Double)
            Dim YList_kc8 As New List(Of Double)
            Dim YList_kc9 As New List(Of Double)
            Dim YList_kc10 As New List(Of Double)

            ' Each record adds one date to the X list and one value to each of the ten Y lists, so
            ' all lists stay the same length and line up by index. A blank value is stored as 0.
            ' Any other text is converted to Double on the way in.
            For i = 0 To DataList.Count - 1
                XListymd.Add(DataList(i).ymd)
                If Trim(DataList(i).kc1) <> "" Then YList_kc1.Add(DataList(i).kc1) Else YList_kc1.Add(0)
                If Trim(DataList(i).kc2) <> "" Then YList_kc2.Add(DataList(i).kc2) Else YList_kc2.Add(0)
                If Trim(DataList(i).kc3) <> "" Then YList_kc3.Add(DataList(i).kc3) Else YList_kc3.Add(0)
                If Trim(DataList(i).kc4) <> "" Then YList_kc4.Add(DataList(i).kc4) Else YList_kc4.Add(0)
                If Trim(DataList(i).kc5) <> "" Then YList_kc5.Add(DataList(i).kc5) Else YList_kc5.Add(0)
                If Trim(DataList(i).kc6) <> "" Then YList_kc6.Add(DataList(i).kc6) Else YList_kc6.Add(0)
                If Trim(DataList(i).kc7) <> "" Then YList_kc7.Add(DataList(i).kc7) Else YList_kc7.Add(0)
                If Trim(DataList(i).kc8) <> "" Then YList_kc8.Add(DataList(i).kc8) Else YList_kc8.Add(0)
                If Trim(DataList(i).kc9) <> "" Then YList_kc9.Add(DataList(i).kc9) Else YList_kc9.Add(0)
                If Trim(DataList(i).kc10) <> "" Then YList_kc10.Add(DataList(i).kc10) Else YList_kc10.Add(0)

            Next
            ' ChartControl 생성
            Dim graphControl As New DevExpress.XtraCharts.ChartControl()
            ' The chart fills the panel and is added to it. The earlier Dock = Fill also makes the
            ' panel cover the form.
            graphControl.Dock = DockStyle.Fill
            pnlGraphNew.Controls.Add(graphControl)


            ' Series are added in the order of the selected columns, so the legend follows the
            ' sheet's column order. The header text becomes the series name.
            For i = 0 To selectedColumns.Count - 1
                If selectedColumns(i) = "kc1" Then
                    AddSeries(graphControl, XListymd, YList_kc1, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc2" Then
                    AddSeries(graphControl, XListymd, YList_kc2, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc3" Then
                    AddSeries(graphControl, XListymd, YList_kc3, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc4" Then
                    AddSeries(graphControl, XListymd, YList_kc4, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc5" Then
                    AddSeries(graphControl, XListymd, YList_kc5, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc6" Then
                    AddSeries(graphControl, XListymd, YList_kc6, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc7" Then
                    AddSeries(graphControl, XListymd, YList_kc7, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc8" Then
                    AddSeries(graphControl, XListymd, YList_kc8, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc9" Then
                    AddSeries(graphControl, XListymd, YList_kc9, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                ElseIf selectedColumns(i) = "kc10" Then
                    AddSeries(graphControl, XListymd, YList_kc10, selectedColumnsHeader(i), GetColorForSeries(selectedColumns(i)), ViewType.Line)
                End If

            Next


        End If
    End Sub
    ' 파라미터에 따른 색상 반환 함수
    Private Function GetColorForSeries(seriesName As String) As Color
        ' The tags kc1 to kc6 get fixed colours. Any other tag gets a random pick from Brown,
        ' Pink, Gray or Cyan, which can change between builds and can repeat across series.
        Select Case seriesName
            Case "kc1"
                Return Color.Red
            Case "kc2"
                Return Color.Green
            Case "kc3"
                Return Color.Purple
            Case "kc4"
                Return Color.Orange
            Case "kc5"
                Return Color.Blue
            Case "kc6"
                Return Color.Magenta
            Case Else
                Dim rectList As New List(Of Color)
                rectList = GetRandomColors(1)

                Return Color.FromArgb(rectList(0).R, rectList(0).G, rectList(0).B)
        End Select
    End Function

    ''' <summary>
    ''' Picks Count distinct colours from a list of four by removing each pick from the list. A
    ''' Count above 4 would run the list out.
    ''' </summary>
    Private Function GetRandomColors(Count As Integer) As List(Of Color)
        Dim rectList As New List(Of Color) From {Color.Brown, Color.Pink, Color.Gray, Color.Cyan}
        Dim random As New Random()
        Dim selectedRects As New List(Of Color)
        For i = 0 To Count - 1
            Dim index As Integer = random.Next(rectList.Count) ' 0 ~ 3 중 하나의 인덱스 선택
            selectedRects.Add(rectList(index)) ' 선택된 색상 추가
            rectList.RemoveAt(index) ' 중복 방지를 위해 사용된 색상 제거
        Next

        Return selectedRects
    End Function

    ''' <summary>
    ''' Turns the parallel X and Y lists into DataPoint objects and binds them to a new line series
    ''' with markers shown.
    ''' </summary>
    Private Sub AddSeries(ChartControl As DevExpress.XtraCharts.ChartControl, XList As List(Of String), data As List(Of Double), seriesName As String, seriesColor As System.Drawing.Color, seriesType As ViewType)
        ' 새로운 시리즈 생성

        Dim series As New DevExpress.XtraCharts.Series(seriesName, seriesType)
        ' 시리즈 데이터 소스와 매핑 설정
        Dim dataSource As List(Of DataPoint) = New List(Of DataPoint)
        ' Only values above zero are plotted, so blank entries, which were stored as 0, leave
        ' gaps. For example, values {0, 5.2, 0} produce a single point, at the second date.
        For i = 0 To data.Count - 1
            If data(i) > 0 Then
                dataSource.Add(New DataPoint(XList(i), data(i)))
            End If
        Next
        ' These member names must match the DataPoint property names Category and Value. Renaming
        ' either property breaks the binding.
        series.ArgumentDataMember = "Category"
        series.ValueDataMembers.AddRange(New String() {"Value"})
        ' 시리즈 색상 설정
        series.View.Color = seriesColor
        ' 데이터 소스 설정
        series.DataSource = dataSource
        ' Marker 표시
        DirectCast(series.View, LineSeriesView).MarkerVisibility = DevExpress.Utils.DefaultBoolean.True
        ' 시리즈를 차트에 추가
        ChartControl.Series.Add(series)
    End Sub

    ''' <summary>
    ''' Holds one bound chart point. Its property names are the data members that AddSeries binds
    ''' to.
    ''' </summary>
    Private Class DataPoint
        Public Property Category As String
        Public Property Value As Double

        Public Sub New(categoryText As String, pointValue As Double)
            Me.Category = categoryText
            Me.Value = pointValue
        End Sub
    End Class


    ''' <summary>
    ''' Maps 0–9 to chkC–chkL, matching ChkArr. Any other number returns Nothing.
    ''' </summary>
    Private Function chk(Num As Integer) As DevComponents.DotNetBar.Controls.CheckBoxX
        Select Case Num
            Case 0
                chk = chkC
            Case 1
                chk = chkD
            Case 2
                chk = chkE
            Case 3
                chk = chkF
            Case 4
                chk = chkG
            Case 5
                chk = chkH
            Case 6
                chk = chkI
            Case 7
                chk = chkJ
            Case 8
                chk = chkK
            Case 9
                chk = chkL
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' After an edit, recolours the active cell through SetDisplayFontColorAsOption. Only columns
    ''' whose tag contains "kc" and only non-blank values are passed on.
    ''' </summary>
    Private Sub sprKC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprKC.Change
        Dim sb As SheetView = sprKC.ActiveSheet
        Dim Crow As Integer = sb.ActiveRowIndex
        Dim Ccol As Integer = sb.ActiveColumnIndex
        Dim HeaderName As String = sb.ColumnHeader.Columns(Ccol).Label
        Dim cellValue As String = Trim(sb.Cells(Crow, Ccol).Value & "")
        ' The active cell is used rather than the event's row and column, so the check assumes the
        ' edited cell is still the active one.
        If sb.ColumnHeader.Columns(Ccol).Tag.Contains("kc") = False Or cellValue = "" Then
            Exit Sub
        End If
        Call KcData.View.SetDisplayFontColorAsOption(sb, Crow, Ccol, HeaderName, cellValue)
    End Sub


End Class
