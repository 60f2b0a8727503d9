' Stand-in for FarPoint.Win.Spread.CellType.TextCellType: a plain text cell.
Namespace FarPoint.Win.Spread.CellType
    Public Class TextCellType
        Inherits BaseCellType

        Public Property [ReadOnly] As Boolean
        Public Property [Static] As Boolean
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
        Public Property MaxLength As Integer = 255
        Public Property ScrollBars As System.Windows.Forms.ScrollBars
        Public Property StringTrim As System.Drawing.StringTrimming
        Public Property CharacterSet As CharacterSet = CharacterSet.AllCharacters

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                ' ReadOnly blocks editing here, as Static does; in Spread a read-only text cell
                ' still opens an editor whose text can be selected but not changed.
                Return If([ReadOnly] OrElse [Static], CellEditKind.None, CellEditKind.Text)
            End Get
        End Property

        ''' <summary>Keeps the typed text within the character set, the lines and the length the cell allows.</summary>
        Public Overrides Function ParseText(text As String) As Object
            If text Is Nothing Then Return Nothing
            If Not Multiline Then text = text.Replace(vbCr, "").Replace(vbLf, "")
            Select Case CharacterSet
                Case CharacterSet.ASCII
                    text = New String(text.Where(Function(c) AscW(c) < 128).ToArray())
                Case CharacterSet.Numeric
                    text = New String(text.Where(Function(c) Char.IsDigit(c)).ToArray())
            End Select
            If MaxLength > 0 AndAlso text.Length > MaxLength Then text = text.Substring(0, MaxLength)
            Return text
        End Function
    End Class
End Namespace
