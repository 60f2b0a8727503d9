' Stand-in for the maker's cspModCommon.KcData: the basic-exam readings (table kc of the shared database), their
' sheet (columns tagged 검사일자, 시간, kc1..kc10, UserName; each row's reading kept in the Tag of its first cell)
' and the saving of a sheet edited by the user. The measure names come from baselist group 기초검사 (bl_code kcN;
' bl_etc1 "low~high" marks values out of range in red).
Imports FarPoint.Win.Spread
Namespace cspModCommon
    Public Class KcData
        Public Shared Function GetList(fields As String, where As String) As List(Of KcModel)
            Return DataRows.Load(Of KcModel)("kc", fields, where)
        End Function
        ''' <summary>All readings of a patient, newest first.</summary>
        Public Shared Function GetDisplayList(chart As String) As List(Of KcModel)
            Return DataRows.Load(Of KcModel)("kc", "*", "AND kc_chart = @chart ORDER BY kc_ymd DESC, kc_kctime DESC", param:=New With {chart})
        End Function

        Public Class View
            Public Shared ReadOnly Tags As String() = {"검사일자", "시간"}.Concat(Enumerable.Range(1, 10).Select(Function(i) "kc" & i)).Concat({"UserName"}).ToArray()
            Friend Shared Function Setting(n As Integer) As (Name As String, Range As String)
                Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT bl_myung, bl_etc1 FROM baselist WHERE bl_gubun = '기초검사' AND bl_code = 'kc{n}' LIMIT 1", modCommon.WSREC.DBDir)
                If dt.Rows.Count = 0 Then Return ("검사" & n, "")
                Return (If(Trim(dt.Rows(0)(0) & "") = "", "검사" & n, Trim(dt.Rows(0)(0) & "")), Trim(dt.Rows(0)(1) & ""))
            End Function
            Public Shared Sub SetColumnHeader(sheet As SheetView)
                sheet.ColumnCount = Tags.Length
                For i = 0 To Tags.Length - 1
                    sheet.Columns(i).Tag = Tags(i)
                    sheet.Columns(i).Label = If(i >= 2 AndAlso i <= 11, Setting(i - 1).Name, If(i = 12, "입력자", Tags(i)))
                Next
            End Sub
            ''' <summary>Writes the readings from row startRow on (the rows grow as needed).</summary>
            Public Shared Sub SetSheetData(sheet As SheetView, list As List(Of KcModel), Optional startRow As Integer = 0)
                If sheet.RowCount < startRow + list.Count Then sheet.RowCount = startRow + list.Count
                For i = 0 To list.Count - 1
                    Dim m = list(i), r = startRow + i
                    sheet.Cells(r, 0).Value = modCommon.sFormat(m.ymd, "0000-00-00")
                    sheet.Cells(r, 0).Tag = m
                    sheet.Cells(r, 1).Value = If(Len(m.kctime) >= 4, Left(m.kctime, 2) & ":" & Mid(m.kctime, 3, 2), m.kctime)
                    For n = 1 To 10
                        sheet.Cells(r, n + 1).Value = m.Kc(n)
                        SetDisplayFontColorAsOption(sheet, r, n + 1, "", m.Kc(n))
                    Next
                    sheet.Cells(r, 12).Value = m.username
                Next
            End Sub
            ''' <summary>Red when the value is outside the range set for the measure of that column.</summary>
            Public Shared Sub SetDisplayFontColorAsOption(sheet As SheetView, row As Integer, col As Integer, header As String, value As String)
                Dim tag = CStr(If(sheet.Columns(col).Tag, ""))
                If Not tag.StartsWith("kc") OrElse Not IsNumeric(value) Then Return
                Dim range = Split(Setting(CInt(Val(tag.Substring(2)))).Range, "~")
                Dim v = Val(value)
                Dim out = range.Length = 2 AndAlso ((IsNumeric(range(0)) AndAlso v < Val(range(0))) OrElse (IsNumeric(range(1)) AndAlso v > Val(range(1))))
                sheet.Cells(row, col).ForeColor = If(out, Color.Red, Color.Black)
            End Sub
        End Class

        ''' <summary>Saves a sheet laid out by View: new rows are added, changed rows updated, hidden rows deleted.</summary>
        Public Class SpreadSave
            Private ReadOnly _sheet As SheetView
            Public Sub New(sheet As SheetView)
                _sheet = sheet
            End Sub
            Private Function Read(r As Integer) As KcModel
                ' The date is read from the cell's value (a date or a date text), not from the text the culture shows.
                Dim d = _sheet.Cells(r, 0).Value
                Dim m As New KcModel With {.ymd = If(IsDate(d), Format(CDate(d), "yyyyMMdd"), modCommon.GetOnlyNumber(d)), .kctime = Left(modCommon.GetOnlyNumber(_sheet.Cells(r, 1).Text), 4)}
                For n = 1 To 10 : m.Kc(n) = Trim(_sheet.Cells(r, n + 1).Text & "") : Next
                Return m
            End Function
            Private Shared Function Same(a As KcModel, b As KcModel) As Boolean
                Return a.ymd = b.ymd AndAlso a.kctime = b.kctime AndAlso Enumerable.Range(1, 10).All(Function(n) Trim(a.Kc(n)) = Trim(b.Kc(n)))
            End Function
            Private Iterator Function Rows() As IEnumerable(Of (Row As Integer, Old As KcModel, Now As KcModel, Hidden As Boolean))
                For r = 0 To _sheet.RowCount - 1
                    Dim old = TryCast(_sheet.Cells(r, 0).Tag, KcModel), m = Read(r)
                    If old Is Nothing AndAlso m.ymd = "" Then Continue For
                    Yield (r, old, m, Not _sheet.Rows(r).Visible)
                Next
            End Function
            ''' <summary>True when the user added, changed or deleted a reading.</summary>
            Public ReadOnly Property DataChange As Boolean
                Get
                    Return Rows().Any(Function(x) x.Old Is Nothing OrElse x.Hidden OrElse Not Same(x.Old, x.Now))
                End Get
            End Property
            ''' <summary>True when a reading shown was changed or removed in the database since it was read.</summary>
            Public Function DataChanged(chart As String) As Boolean
                For Each x In Rows().Where(Function(y) y.Old IsNot Nothing)
                    Dim cur = DataRows.Load(Of KcModel)("kc", "*", "AND kc_auto = @auto", param:=New With {x.Old.auto}).FirstOrDefault()
                    If cur Is Nothing OrElse Not Same(cur, x.Old) Then Return True
                Next
                Return False
            End Function
            Public Sub Save(chart As String, yuhyung As String, user As String)
                For Each x In Rows().ToList()
                    Dim p As New Dictionary(Of String, Object) From {{"chart", chart}, {"yuhyung", yuhyung}, {"ymd", x.Now.ymd}, {"kctime", x.Now.kctime}, {"user", user}}
                    For n = 1 To 10 : p("kc" & n) = x.Now.Kc(n) : Next
                    Dim kcCols = String.Join(", ", Enumerable.Range(1, 10).Select(Function(n) "kc_kc" & n))
                    Dim kcVals = String.Join(", ", Enumerable.Range(1, 10).Select(Function(n) "@kc" & n))
                    If x.Old Is Nothing Then
                        If x.Hidden Then Continue For
                        modCommon.DpExecute(modCommon.DbConnection, $"INSERT INTO kc (kc_chart, kc_yuhyung, kc_ymd, kc_kctime, kc_username, {kcCols}) VALUES (@chart, @yuhyung, @ymd, @kctime, @user, {kcVals})", p, modCommon.WSREC.DBDir)
                    ElseIf x.Hidden Then
                        modCommon.DpExecute(modCommon.DbConnection, "DELETE FROM kc WHERE kc_auto = @auto", New With {x.Old.auto}, modCommon.WSREC.DBDir)
                    ElseIf Not Same(x.Old, x.Now) Then
                        p("auto") = x.Old.auto
                        modCommon.DpExecute(modCommon.DbConnection, $"UPDATE kc SET kc_ymd = @ymd, kc_kctime = @kctime, kc_username = @user, {String.Join(", ", Enumerable.Range(1, 10).Select(Function(n) $"kc_kc{n} = @kc{n}"))} WHERE kc_auto = @auto", p, modCommon.WSREC.DBDir)
                    End If
                Next
            End Sub
        End Class
    End Class
End Namespace
