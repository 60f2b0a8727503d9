''' <summary>The mouse of a user on a screen's boxes.</summary>
Public Module Mouse
    ''' <summary>Drags the left button over box's text from the character at first to the one at after, as a user selects a word.</summary>
    Public Sub Drag(box As RichTextBox, first As Integer, after As Integer)
        Dim press = Sub(name As String, at As Integer)
                        Dim p = box.GetPositionFromCharIndex(at)
                        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, p.X + 1, p.Y + 3, 0)})
                    End Sub
        press("OnMouseDown", first)
        box.Capture = True
        press("OnMouseMove", after)
        press("OnMouseUp", after)
    End Sub
End Module
