' Declares two structures nested in the form: an integer row and column pair, and four strings.
Imports cspModComSpread.modComSpread
Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form

    Structure CalendarCell
        Dim GHRow As Integer
        Dim GHCol As Integer
    End Structure
    Structure CalendarInfo
        ''' <summary>
        ''' Each String field starts as Nothing until assigned.
        ''' </summary>
        Dim Ymd As String
        Dim Yuhyung As String
        Dim taYuhyung As String
        Dim Chojae As String
    End Structure
End Class
