' Stand-in for the maker's cspModCommon.modCommon module (the diagnosis and claim-note part): month lengths and
' month ranges, the order history table, colours from hex text, ages, code names and date text.
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The number of days of the month (year, month) as two digits ("28".."31").</summary>
        Public Function NalsuGaesan2(year As Object, month As Object) As String
            Return Date.DaysInMonth(CInt(Val(year)), CInt(Val(month))).ToString("00")
        End Function

        ''' <summary>The first day of each month from last's month back to first's month (newest first).</summary>
        Public Function LoopMonthRangeDesc(last As Date, first As Date) As IEnumerable(Of Date)
            Return DateUtils.LoopMonthRange(first, last).Reverse()
        End Function

        ''' <summary>The changes of an order kept in jy_etc22: records split by "|", fields (ymd^gubun^code^myung^neyong) by "^".</summary>
        Public Function GetList_OrderNeyong(text As String) As List(Of cspCalculateStructure.clsCalculateStructure.jyRecord.OrderlistRecord)
            Dim list As New List(Of cspCalculateStructure.clsCalculateStructure.jyRecord.OrderlistRecord)
            For Each rec In If(text, "").Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim f = rec.Split("^"c)
                Dim Item = Function(i As Integer) If(i < f.Length, f(i), "")
                list.Add(New cspCalculateStructure.clsCalculateStructure.jyRecord.OrderlistRecord With {.Ymd = Item(0), .Gubun = Item(1), .Code = Item(2), .Myung = Item(3), .Neyong = Item(4)})
            Next
            Return list
        End Function

        ''' <summary>Full years at ymd of one born on birth (yyyyMMdd); 0 when the birth day is unknown.</summary>
        Public Function AgeCalculate2(ymd As Object, birth As Object) As Integer
            Dim d = getDate(ymd, Date.Today), b = getDate(birth, Date.MinValue)
            If b = Date.MinValue Then Return 0
            Dim y = d.Year - b.Year
            If d.Month < b.Month OrElse (d.Month = b.Month AndAlso d.Day < b.Day) Then y -= 1
            Return Math.Max(y, 0)
        End Function

        ''' <summary>The name (kt_myung) of a code of the kind given (kt_code = kind + code); the code itself when none.</summary>
        Public Function CodeMyungSeek(kind As String, code As Object, Optional withCode As Boolean = False, Optional sep As String = "", Optional shortName As Boolean = False) As String
            Dim c = ReadString(code)
            If c = "" Then Return ""
            Dim myung = DpQueryFirst(Of String)(DbConnection, "SELECT kt_myung FROM kt WHERE kt_code = @k LIMIT 1", New With {.k = kind & c}, WSREC.DBDir)
            If String.IsNullOrEmpty(myung) Then Return c
            Return If(withCode, c & If(sep = "", " ", sep) & myung, myung)
        End Function

        ''' <summary>"yyyyMMdd" text as a short date ("yyyy-MM-dd"); other text unchanged.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function ToShortDateString(ymd As String) As String
            Dim d = getDate(ymd, Date.MinValue)
            Return If(d = Date.MinValue, If(ymd, ""), d.ToString("yyyy-MM-dd"))
        End Function

        ''' <summary>"HHmm[ss]" text as a short time ("HH:mm"); other text unchanged.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function ToShortTimeString(hms As String) As String
            Dim t = Trim(If(hms, ""))
            If t.Length < 4 OrElse Not IsNumeric(t) OrElse Val(Left(t, 2)) > 23 OrElse Val(Mid(t, 3, 2)) > 59 Then Return t
            Return Left(t, 2) & ":" & Mid(t, 3, 2)
        End Function
    End Module

    ''' <summary>Which doctors a DoctorData.Find reads: those in office now, or those and the ones before them.</summary>
    Public Enum DoctorFindType
        Present
        PresentNParent
    End Enum

    ''' <summary>Shared control behaviours.</summary>
    Public Class ControlEvent
        ''' <summary>A right click on the text box opens its cut/copy/paste menu.</summary>
        Public Shared Sub TextBoxMouseRightClick_BaseEvent(box As TextBoxBase)
            If box.ContextMenuStrip IsNot Nothing Then Return
            Dim m As New ContextMenuStrip
            m.Items.Add("잘라내기", Nothing, Sub() box.Cut())
            m.Items.Add("복사", Nothing, Sub() box.Copy())
            m.Items.Add("붙여넣기", Nothing, Sub() box.Paste())
            box.ContextMenuStrip = m
        End Sub
    End Class
End Namespace
