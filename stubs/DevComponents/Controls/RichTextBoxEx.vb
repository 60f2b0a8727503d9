' Stand-in for DevComponents.DotNetBar.Controls.RichTextBoxEx: a RichTextBox with the DotNetBar border style.
Namespace DevComponents.DotNetBar.Controls
    Public Class RichTextBoxEx
        Inherits System.Windows.Forms.RichTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle

        ''' <summary>The rich text, its characters above 127 written as RTF's \uN? (see UnicodeRtf), so that a Korean note
        ''' stored and set again reads as written, and each line break as a paragraph mark (see Paragraphs); a rich text set
        ''' is read as given, its closing paragraph mark ending the text (Mono's RichTextBox reads one more, empty line from
        ''' it), and leaves the caret at the start as in the control (Mono's leaves it at the end).</summary>
        Public Shadows Property Rtf As String
            Get
                Return cspModCommon.modCommon.UnicodeRtf(Paragraphs(MyBase.Rtf) & "\par" & vbLf & "}", Text)
            End Get
            Set(value As String)
                MyBase.Rtf = cspModCommon.modCommon.GetRTF_RemoveLastVbCrLf(value)
                [Select](0, 0)
            End Set
        End Property

        ''' <summary>The selection's rich text written as Rtf is, with no paragraph mark after a selection that ends within a
        ''' line. A rich text set takes the place of the selection with its paragraph marks, the text after the selection
        ''' follows it and the caret is between them, as in the control (Mono's RichTextBox puts the rest of the caret's line
        ''' before the first paragraph mark set, and keeps what it sets in lines of its own that show run together; the text
        ''' is read again as a whole for that).</summary>
        Public Shadows Property SelectedRtf As String
            Get
                Return cspModCommon.modCommon.UnicodeRtf(Paragraphs(MyBase.SelectedRtf) & "}", SelectedText)
            End Get
            Set(value As String)
                Dim start = SelectionStart, after = start + SelectionLength
                [Select](after, TextLength - after)
                Dim rest = If(SelectionLength = 0, "", SelectedRtf)
                [Select](start, TextLength - start)
                MyBase.SelectedRtf = value
                start = TextLength
                Rtf = Rtf
                [Select](start, 0)
                If rest <> "" Then
                    MyBase.SelectedRtf = rest
                    Rtf = Rtf
                    [Select](start, 0)
                End If
            End Set
        End Property

        ''' <summary>Mono's rich text up to its closing brace, each line break of the text written as a paragraph mark:
        ''' Mono's RichTextBox writes a line's break with its text and a \par only where one of its own lines ends, and a rich
        ''' text set at the caret leaves breaks within such a line.</summary>
        Private Shared Function Paragraphs(rtf As String) As String
            Dim body = rtf.IndexOf("\pard", StringComparison.Ordinal), ends = rtf.LastIndexOf("}"c)
            Dim lines = System.Text.RegularExpressions.Regex.Replace(rtf.Substring(body, ends - body), "(?<!\\)\\par\r?\n", "")
            Return rtf.Remove(body) & System.Text.RegularExpressions.Regex.Replace(lines, "\r?\n", "\par" & vbLf)
        End Function

        ''' <summary>Selects all the text (Mono's RichTextBox selects none in a box with no window yet after a rich text
        ''' was set).</summary>
        Public Shadows Sub SelectAll()
            [Select](0, TextLength)
        End Sub

        ''' <summary>Copies the selection as text and as rich text (SelectedRtf).</summary>
        Public Shadows Sub Copy()
            Dim data As New DataObject(DataFormats.Text, SelectedText)
            data.SetData(DataFormats.Rtf, SelectedRtf)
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
