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
