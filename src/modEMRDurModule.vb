''' <summary>The as-needed (PRN) order line that the prescription screen keeps in the odr table.</summary>
Public Module modEMRDurModule

    ''' <summary>
    ''' Being a Structure, each assignment or ByVal pass copies every field, so changing a copy
    ''' leaves the original as it was. A fresh instance holds Nothing in each String field, not "",
    ''' and 0 in each number.
    ''' </summary>
    Public Structure prnRecord
        Public Auto As Double
        Public Saup As String
        Public Chart As String
        Public Ibymd As String
        Public Ymd As String
        Public Eymd As String
        Public Gubun As String
        Public Dup As Integer
        Public ysCode As String
        Public ysMyung As String
        Public Ilto As Double
        Public Haesu As Double
        Public Chongto As Double
        Public Yongbup As String
        Public Chamgo As String
        Public oneDose As String
        Public interval As String
        Public maxHaesu As String
        Public hCode As String
        Public mCode As String
        Public Usernmae As String
        Public inDate As String
        Public inCert As String
    End Structure

End Module
