' Stand-in for the maker's cspModCommon.clsSelectionTextColor: rich text with keywords highlighted (yellow
' when no colour is given).
Namespace cspModCommon

    Public Class clsSelectionTextColor
        Public Shared Function GetRTF_FromText(text As String, keywords As String(), Optional back As Color = Nothing) As String
            Using rb As New RichTextBox
                rb.Text = If(text, "")
                Return Mark(rb, keywords, back)
            End Using
        End Function
        Public Shared Function GetRTF_FromRTF(rtf As String, keywords As String(), back As Color) As String
            Using rb As New RichTextBox
                Try
                    rb.Rtf = rtf
                Catch ex As ArgumentException
                    rb.Text = If(rtf, "")
                End Try
                Return Mark(rb, keywords, back)
            End Using
        End Function
        Private Shared Function Mark(rb As RichTextBox, keywords As String(), back As Color) As String
            If back.IsEmpty Then back = Color.Yellow
            For Each k In If(keywords, {})
                If k = "" Then Continue For
                Dim i = rb.Text.IndexOf(k, StringComparison.OrdinalIgnoreCase)
                While i >= 0
                    rb.Select(i, k.Length) : rb.SelectionBackColor = back
                    i = rb.Text.IndexOf(k, i + k.Length, StringComparison.OrdinalIgnoreCase)
                End While
            Next
            Return rb.Rtf
        End Function
    End Class
End Namespace
