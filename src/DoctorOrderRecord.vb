' Holds a date range, paging values and a list of DoctorJy entries, and derives the days since
' SusulYmd.
Imports cspModCommon

Public Class DoctorOrderRecord
    Public Property SYmd As String
    Public Property EYmd As String
    Public Property AllPage As Integer
    Public Property Page As Integer
    Public Property SusulYmd As String
    Public Property DisplayTime As Boolean
    Public ReadOnly Property ElapsedSusulDays As Integer
        Get
            ' Date.MinValue is the fallback, which the next check turns into 0.
            Dim susulDate As Date = getDate(SusulYmd, Date.MinValue)
            If susulDate = Date.MinValue Then
                Return 0
            Else
                ' Whole days are truncated, and a future date gives a negative count.
                Return (Date.Now - susulDate).Days
            End If
        End Get
    End Property
    Public Property Jys As List(Of DoctorJy)
    Public Sub New()
        Jys = New List(Of DoctorJy)
    End Sub
    Public Function Copy() As DoctorOrderRecord
        ' Shallow copy: both records share one Jys list, so adding to one shows in the other.
        Return CType(Me.MemberwiseClone, DoctorOrderRecord)
    End Function
End Class
