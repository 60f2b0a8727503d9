' Stand-in for AutoIt.AutoItX (the AutoItX .NET assembly): Send turns AutoIt key syntax into the syntax of
' SendKeys and sends the keys to the control that has focus.
Namespace AutoIt
    Public NotInheritable Class AutoItX
        Private Sub New()
        End Sub

        Private Const SendKeysSpecial As String = "+^%~(){}[]"

        ''' <summary>Sends keys: ^ Ctrl, ! Alt, + Shift, {NAME} a named key; mode 1 sends the text as it is.</summary>
        Public Shared Sub Send(keys As String, Optional mode As Integer = 0)
            If String.IsNullOrEmpty(keys) Then Return
            Dim text = If(mode = 1, Literal(keys), Translate(keys))
            If text = "" Then Return
            ' Mono's SendKeys sends to the active window's focused control only, and a display without a window manager
            ' has no active window: the keys then go to the focused control through the same input queue.
            Const bf = Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic
            Dim xplat = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
            If Form.ActiveForm IsNot Nothing OrElse xplat Is Nothing Then SendKeys.SendWait(text) : Return
            GetType(SendKeys).GetMethod("Parse", bf).Invoke(Nothing, {text})
            Dim queue = CType(GetType(SendKeys).GetField("keys", bf).GetValue(Nothing), Collections.Queue)
            xplat.GetMethod("SendInput", bf).Invoke(Nothing, {xplat.GetMethod("GetFocus", bf).Invoke(Nothing, Nothing), queue})
            queue.Clear()
            Application.DoEvents()
        End Sub

        Private Shared Function Literal(s As String) As String
            Dim sb As New Text.StringBuilder
            For Each c In s
                sb.Append(If(SendKeysSpecial.IndexOf(c) >= 0, "{" & c & "}", c.ToString()))
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Translate(s As String) As String
            Dim sb As New Text.StringBuilder
            Dim i = 0
            While i < s.Length
                Dim c = s(i)
                Select Case c
                    Case "^"c, "+"c : sb.Append(c)
                    Case "!"c : sb.Append("%"c)
                    Case "#"c ' the Windows key has no SendKeys form
                    Case "{"c
                        Dim close = s.IndexOf("}"c, i + 2)
                        If close < 0 Then
                            sb.Append("{{}")
                        Else
                            sb.Append(KeyName(s.Substring(i + 1, close - i - 1)))
                            i = close
                        End If
                    Case Else
                        sb.Append(If(SendKeysSpecial.IndexOf(c) >= 0, "{" & c & "}", c.ToString()))
                End Select
                i += 1
            End While
            Return sb.ToString()
        End Function

        ''' <summary>One {...} group of AutoIt as SendKeys text; "NAME n" repeats the key n times.</summary>
        Private Shared Function KeyName(inner As String) As String
            Dim parts = inner.Split(" "c)
            Dim name = parts(0)
            Dim count = 1
            If parts.Length > 1 AndAlso Integer.TryParse(parts(1), count) = False Then count = 1
            Dim key As String
            If name.Length = 1 Then
                Dim ch = Char.ToLowerInvariant(name(0))
                key = If(SendKeysSpecial.IndexOf(ch) >= 0, "{" & ch & "}", ch.ToString())
            Else
                Select Case name.ToUpperInvariant()
                    Case "ENTER" : key = "{ENTER}"
                    Case "DEL", "DELETE" : key = "{DEL}"
                    Case "INS", "INSERT" : key = "{INS}"
                    Case "BS", "BACKSPACE" : key = "{BS}"
                    Case "ESC", "ESCAPE" : key = "{ESC}"
                    Case "SPACE" : key = " "
                    Case "PGUP" : key = "{PGUP}"
                    Case "PGDN" : key = "{PGDN}"
                    Case Else : key = "{" & name.ToUpperInvariant() & "}"
                End Select
            End If
            If count <= 1 Then Return key
            If key.StartsWith("{") AndAlso key.Length > 3 Then Return key.TrimEnd("}"c) & " " & count & "}"
            Return String.Concat(Enumerable.Repeat(key, count))
        End Function
    End Class
End Namespace
