' Stand-in for FarPoint.Win.Spread.CellType.RichTextCellType: a cell holding rich text (RTF) that shows its plain text.
Namespace FarPoint.Win.Spread.CellType
    Public Class RichTextCellType
        Inherits BaseCellType

        Public Property [ReadOnly] As Boolean
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
        Public Property MaxLength As Integer = 32767
        Public Property ScrollBars As System.Windows.Forms.RichTextBoxScrollBars

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return If([ReadOnly], CellEditKind.None, CellEditKind.Text)
            End Get
        End Property

        ''' <summary>The plain text of an RTF value; any other value as it is.</summary>
        Public Overrides Function FormatValue(value As Object) As String
            ' This stub shows only the plain text of an RTF value, and shows RTF that fails to
            ' load as its raw text, while FarPoint draws the rich text with its formatting.
            Dim s = MyBase.FormatValue(value)
            If Not s.StartsWith("{\rtf") Then Return s
            Try
                Using box As New System.Windows.Forms.RichTextBox()
                    box.Rtf = s
                    Return box.Text
                End Using
            Catch ex As Exception
                Return s
            End Try
        End Function

        Public Overrides Function ParseText(text As String) As Object
            If text IsNot Nothing AndAlso MaxLength > 0 AndAlso text.Length > MaxLength Then text = text.Substring(0, MaxLength)
            Return text
        End Function
    End Class
End Namespace
