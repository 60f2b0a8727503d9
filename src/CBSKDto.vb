''' <summary>
''' Carries, within the assembly only, a code, a row index, several Boolean flags and name strings.
''' </summary>
Public Class CBSKDto
    Friend Property Code As String
    Friend Property Row As Integer
    Friend Property JSkChk As Boolean
    Friend Property Reload As Boolean
    Friend Property DupChk As Boolean
    Friend Property SkMyung As String
    Friend Property SkMyung2 As String
    Friend Property SpecialCode As String
End Class
