' Stand-in for the maker's cspModCommon.modCommon module (nursing part): the text helper of the check-record screen.
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>Drops the trailing line breaks of a text box's text; returns the lines left.</summary>
        Public Function TextReturn(box As Object) As String()
            box.Text = CStr(box.Text & "").TrimEnd(ChrW(13), ChrW(10))
            Return CStr(box.Text).Split({vbCrLf, vbLf}, StringSplitOptions.None)
        End Function
    End Module
End Namespace
