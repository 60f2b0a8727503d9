' Holds one entry of the Jys list kept by DoctorOrderRecord. It can be built property by property
' through the empty constructor, or from the current row of an IDataReader through
' DataReaderEx.SetProperties.
Imports ConvenientLib.Common.Sqls

Public Class DoctorJy
    Public Property Gubun As String
    Public Property Title As String
    Public Property Myung As String
    Public Property Yongbup As String
    Public Property YongbupName As String
    ''' <summary>
    ''' Ilto is the only fractional amount; Haesu and Chongto are whole counts.
    ''' </summary>
    Public Property Ilto As Double
    Public Property Haesu As Integer
    Public Property Chongto As Integer
    Public Property ExtendCode As String
    Public Property Hcode As String                   '//의뢰코드
    Public Property Mcode As String                   '//중복조회마스타코드
    Public Property TewonYak As String
    Public Property Dup As Integer
    Public Property Dup1 As Integer
    Public Property Num As String
    Public Property Dupprn As String
    Public Property TimeGubun1 As String
    Public Property TimeGubun2 As String
    Public Property TimeGubun3 As String
    Public Property TimeGubun4 As String
    Public Sub New()

    End Sub
    Public Sub New(dr As IDataReader)
        DataReaderEx.SetProperties(Me, dr)
    End Sub
End Class
