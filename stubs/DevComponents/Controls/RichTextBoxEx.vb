' Stand-in for DevComponents.DotNetBar.Controls.RichTextBoxEx: a RichTextBox with the DotNetBar border style.
Namespace DevComponents.DotNetBar.Controls
    Public Class RichTextBoxEx
        Inherits System.Windows.Forms.RichTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle

        ''' <summary>The rich text, its characters above 127 written as RTF's \uN? (see UnicodeRtf), so that a Korean note
        ''' stored and set again reads as written; a rich text set is read as given, its closing paragraph mark ending the
        ''' text as in the control (Mono's RichTextBox reads one more, empty line from it).</summary>
        Public Shadows Property Rtf As String
            Get
                Return cspModCommon.modCommon.UnicodeRtf(MyBase.Rtf, Text)
            End Get
            Set(value As String)
                MyBase.Rtf = cspModCommon.modCommon.GetRTF_RemoveLastVbCrLf(value)
            End Set
        End Property

        ''' <summary>Selects all the text (Mono's RichTextBox selects none in a box with no window yet after a rich text
        ''' was set).</summary>
        Public Shadows Sub SelectAll()
            [Select](0, TextLength)
        End Sub

        ''' <summary>Copies the selection as text and as rich text written as Rtf is: characters above 127 as \uN?, and no
        ''' paragraph mark after a selection that ends within a line (Mono's RichTextBox writes one, which pastes as a new
        ''' line).</summary>
        Public Shadows Sub Copy()
            Dim rtf = If(SelectedText.EndsWith(vbLf), SelectedRtf, cspModCommon.modCommon.GetRTF_RemoveLastVbCrLf(SelectedRtf))
            Dim data As New DataObject(DataFormats.Text, SelectedText)
            data.SetData(DataFormats.Rtf, cspModCommon.modCommon.UnicodeRtf(rtf, SelectedText))
            Clipboard.SetDataObject(data)
        End Sub

        ''' <summary>Pastes at the caret and puts the caret after what was pasted (Mono's RichTextBox puts it before the
        ''' last character pasted at the end of a line).</summary>
        Public Shadows Sub Paste()
            Dim after = TextLength - SelectionStart - SelectionLength
            MyBase.Paste()
            SelectionStart = TextLength - after
        End Sub
    End Class
End Namespace
