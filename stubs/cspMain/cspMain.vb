' Stand-in for cspMain, the host program's main module, of which the files call ayrNoBohum. Plain stand-in: the
' host's rule for a disease code whose benefit class has no benefit a public health institution may give is not in
' this project; it answers 0 (neither "keep the row" nor "no benefit"), so the callers go on as for any code.
Public Module cspMain
    Public Function ayrNoBohum(ymd As String, skCode As String, gubun As Object) As Integer
        Return 0
    End Function
End Module
