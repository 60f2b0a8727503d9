' Stand-in for DevComponents.DotNetBar.Controls.RichTextBoxEx: a RichTextBox with the DotNetBar border style.
Namespace DevComponents.DotNetBar.Controls
    Public Class RichTextBoxEx
        Inherits System.Windows.Forms.RichTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle

        ''' <summary>Mono's text boxes keep, in a table of the process, each font whose line they measure as a whole, and add
        ''' a line's first font there when its width does not add up; a line that wraps or joins the next while it is laid out
        ''' can have another first font by then, one already in the table, and the adding ends the program. The table takes a
        ''' font already there as it is.</summary>
        Shared Sub New()
            KeepKerningFonts()
        End Sub

        Friend Shared Sub KeepKerningFonts()
            Dim fonts = GetType(TextBoxBase).Assembly.GetType("System.Windows.Forms.Line").GetField("kerning_fonts",
                Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            fonts.SetValue(Nothing, New KerningFonts(CType(fonts.GetValue(Nothing), Hashtable)))
        End Sub

        Private Class KerningFonts
            Inherits Hashtable

            Public Sub New(fonts As Hashtable)
                MyBase.New(fonts)
            End Sub

            Public Overrides Sub Add(key As Object, value As Object)
                Me(key) = value
            End Sub
        End Class

        ''' <summary>The selection's font, Nothing where it holds several (see SelectedFont).</summary>
        Public Shadows Property SelectionFont As Font
            Get
                Return SelectedFont(Me)
            End Get
            Set(value As Font)
                MyBase.SelectionFont = value
            End Set
        End Property

        ''' <summary>The font of a box's selection: Mono's RichTextBox reads it with the selection's length as last set in
        ''' code, not as made with the keys or the mouse, and so reads a selection that starts where a run starts from the
        ''' run before; the length it keeps is made the selection's own first.</summary>
        Friend Shared Function SelectedFont(box As RichTextBox) As Font
            GetType(TextBoxBase).GetField("selection_length", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                SetValue(box, If(box.SelectionLength = 0, -1, box.SelectionLength))
            Return box.SelectionFont
        End Function

        ''' <summary>The rich text, its characters above 127 written as RTF's \uN? (see UnicodeRtf), so that a Korean note
        ''' stored and set again reads as written, and each line break as a paragraph mark (see Paragraphs); a rich text set
        ''' is read as given, its closing paragraph mark ending the text (Mono's RichTextBox reads one more, empty line from
        ''' it), and leaves the caret at the start as in the control (Mono's leaves it at the end).</summary>
        Public Shadows Property Rtf As String
            Get
                Return cspModCommon.modCommon.UnicodeRtf(Paragraphs(MyBase.Rtf) & "\par" & vbLf & "}", Text)
            End Get
            Set(value As String)
                MyBase.Rtf = Marked(cspModCommon.modCommon.GetRTF_RemoveLastVbCrLf(value))
                Unmark()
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
                MyBase.SelectedRtf = Marked(value)
                Unmark()
                start = TextLength
                Rtf = Rtf
                [Select](start, 0)
                If rest <> "" Then
                    MyBase.SelectedRtf = Marked(rest)
                    Unmark()
                    Rtf = Rtf
                    [Select](start, 0)
                End If
            End Set
        End Property

        ''' <summary>The rich text with a mark (character 127) after each run of text of its body that a control word, a group
        ''' or a \uN? ends: Mono's RichTextBox gives a run of one character read within a line (each Korean character, written as
        ''' \uN?, is read as one) the formatting of the text before it, so that no character is read alone; Unmark takes the
        ''' marks out.</summary>
        Private Shared Function Marked(rtf As String) As String
            Dim body = rtf.IndexOf("\pard", StringComparison.Ordinal), text = False
            If body < 0 Then Return rtf
            Return rtf.Remove(body) & System.Text.RegularExpressions.Regex.Replace(rtf.Substring(body),
                "(?<u>\\u-?\d+ ?(\\'[0-9a-fA-F]{2}|[^\\{}])?)|\\'[0-9a-fA-F]{2}|\\[^a-z*]|(?<word>\\[a-z]+-?\d* ?|\\\*|[{}])|[^\\{}\r\n]",
                Function(m)
                    Dim word = m.Groups("word").Success, mark = If((word OrElse m.Groups("u").Success) AndAlso text, "\'7f", "")
                    text = Not word
                    Return mark & m.Value
                End Function)
        End Function

        ''' <summary>Takes the marks out, the layout of the text put off until all are gone (Mono lays out the whole text again
        ''' after each), and joins again the runs of one formatting that the marks parted: when Mono's layout joins a wrapped
        ''' line to the next, it joins such runs and goes on with one no longer in the line, which ends up in two lines.</summary>
        Private Sub Unmark()
            Const bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
            Dim document = GetType(TextBoxBase).GetField("document", bf).GetValue(Me)
            document.GetType().GetMethod("SuspendRecalc", bf).Invoke(document, Nothing)
            Dim marks = Text.Select(Function(c, i) If(c = ChrW(127), i, -1)).Where(Function(i) i >= 0).ToList()
            For n = 0 To marks.Count - 1
                [Select](marks(n) - n, 1)
                MyBase.SelectedText = ""
            Next
            Dim lines = document.GetType().GetProperty("Lines", bf).GetValue(document)
            Dim getLine = document.GetType().GetMethod("GetLine", bf)
            Dim streamline = GetType(TextBoxBase).Assembly.GetType("System.Windows.Forms.Line").GetMethod("Streamline", bf)
            For n = 1 To CInt(lines)
                streamline.Invoke(getLine.Invoke(document, {n}), {lines})
            Next
            document.GetType().GetMethod("ResumeRecalc", bf).Invoke(document, {True})
        End Sub

        ''' <summary>Mono's rich text up to its closing brace, each line break of the text written as a paragraph mark:
        ''' Mono's RichTextBox writes a line's break with its text and a \par only where one of its own lines ends, and a rich
        ''' text set at the caret leaves breaks within such a line.</summary>
        Private Shared Function Paragraphs(rtf As String) As String
            Dim body = rtf.IndexOf("\pard", StringComparison.Ordinal), ends = rtf.LastIndexOf("}"c)
            Dim lines = System.Text.RegularExpressions.Regex.Replace(rtf.Substring(body, ends - body), "(?<!\\)\\par\r?\n", "")
            Return rtf.Remove(body) & System.Text.RegularExpressions.Regex.Replace(lines, "\r?\n", "\par" & vbLf)
        End Function

        ''' <summary>Sets the rich text again once the window is made, the selection kept: Mono's RichTextBox drops the
        ''' character formatting (bold, italic, underline, colour, size) of a rich text set before its window is made.</summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            Dim keep = Rtf, start = SelectionStart, length = SelectionLength
            MyBase.OnHandleCreated(e)
            Rtf = keep
            [Select](start, length)
        End Sub

        ''' <summary>Ctrl+C and Ctrl+V copy and paste through Copy and Paste once the KeyDown handlers have run (Mono's
        ''' RichTextBox copies a part of a line with a paragraph mark after it and pastes that mark as a line).</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.Modifiers <> Keys.Control Then Return
            If e.KeyCode = Keys.C Then Copy() : e.Handled = True
            If e.KeyCode = Keys.V AndAlso Not [ReadOnly] Then Paste() : e.Handled = True
        End Sub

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

        ''' <summary>Pastes at the caret and puts the caret after what was pasted: a rich text as SelectedRtf sets it, a
        ''' text as Mono's RichTextBox pastes it (which puts the caret before the last character pasted at the end of a line).</summary>
        Public Shadows Sub Paste()
            If Clipboard.ContainsData(DataFormats.Rtf) Then SelectedRtf = CStr(Clipboard.GetData(DataFormats.Rtf)) : Return
            Dim after = TextLength - SelectionStart - SelectionLength
            MyBase.Paste()
            SelectionStart = TextLength - after
        End Sub
    End Class
End Namespace
