''' <summary>
''' The context of a batch step run from the ward list: Owner is the list, Name the date (yyyyMMdd) the step
''' works on, so that it never falls on the list tab's own (booking) date.
''' </summary>
Public Class FormContext
    Public Property Owner As JdIbForm
    Public Property Name As String
    Public Property Tag As Object

    Public Sub New(tag As Object)
        Me.Tag = tag
    End Sub

    ''' <summary>Hands the patient of the LIST row to the host's nursing record for the date Name; False on an empty row.</summary>
    Public Function WriteNursingRecord(row As Integer) As Boolean
        Dim sv = Owner.sprList.Sheets("LIST")
        If row < 0 OrElse row >= sv.RowCount Then Return False
        Dim tag = sv.Cells(row, sv.Columns("차트번호").Index).Tag
        Dim jd As JdIbRecord = If(TypeOf tag Is JdIbModel, CType(tag, JdIbModel).ToRecord, If(TypeOf tag Is JdIbRecord, CType(tag, JdIbRecord), New JdIbRecord))
        If jd.Chart = "" Then Return False
        Owner.Public_Main.JrSet(jd.Chart, jd.Yuhyung, jd.Jinchal, Name)
        Return True
    End Function
End Class
