''' <summary>
''' What frmHistorys.mSearch reads: the date to show (yyyyMMdd, blank for the current date), whether the call pages on
''' below what is shown (ReLoad), whether the date came from the date list, whether the screen is cleared first, the
''' search text and whether it is reset, and how later dates are treated (0 as set up, 1 up to Ymd, 2 every date).
''' </summary>
Public Class ComPublicMSearchArgs
    Public Property Ymd As String = ""
    Public Property ReLoad As Boolean
    Public Property HisYmdSelected As Boolean
    Public Property FormClear As Boolean
    Public Property DdText As String = ""
    Public Property DdTextReset As Boolean
    Public Property HistoryAfterNow As Integer
End Class
