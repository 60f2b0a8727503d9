' Stand-in for the maker's cspModCommon.modCommon module (nursing part): the look-ups that the nursing-note and
' check-record screens and the shared order code call.
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The order history table (dd, or hdd for 한방) of the chart.</summary>
        Public Function HistoryTableNameSeek(chart As String, hanbang As Boolean) As String
            Return If(hanbang, "hdd", "dd")
        End Function

        ''' <summary>Drops the trailing line breaks of a text box's text; returns the text left.</summary>
        Public Function TextReturn(box As Object) As String
            box.Text = CStr(box.Text & "").TrimEnd(ChrW(13), ChrW(10))
            Return box.Text
        End Function
    End Module
End Namespace
