' Stand-in for the maker's cspModCommon.csCombo: combo boxes whose items carry several columns.
Namespace cspModCommon

    Public Module csCombo
        ''' <summary>Adds an item whose shown text is text and whose columns are text and the values given.</summary>
        Public Sub ItemsAdd(combo As Object, text As String, ParamArray values As Object())
            Dim cols As New List(Of Object) From {text}
            cols.AddRange(values)
            combo.Items.Add(New Item With {.Text = text, .Columns = cols.ToArray()})
        End Sub
        ''' <summary>Column index of the selected item (0 = the code before a space or tab of the text); setting it
        ''' selects the first item whose column index is the value (none when no item has it).</summary>
        Public Property SelectedValue(combo As Object, Optional index As Integer = 0) As String
            Get
                Return ValueOf(combo.SelectedItem, index)
            End Get
            Set(value As String)
                Dim n = -1
                For i = 0 To combo.Items.Count - 1
                    If Trim(ValueOf(combo.Items(i), index)) = Trim(value) Then n = i : Exit For
                Next
                combo.SelectedIndex = n
            End Set
        End Property
        Private Function ValueOf(it As Object, index As Integer) As String
            If it Is Nothing Then Return ""
            If TypeOf it Is Item Then
                Dim cols = CType(it, Item).Columns
                Return If(index + 1 < cols.Length, CStr(If(cols(index + 1), "")), If(index = 0, CType(it, Item).Text, ""))
            End If
            Dim parts = CStr(it.ToString()).Split({" "c, vbTab(0), "|"c}, StringSplitOptions.RemoveEmptyEntries)
            Return If(index < parts.Length, parts(index).Trim(), "")
        End Function
        Public Class Item
            Public Property Text As String
            Public Property Columns As Object()
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class
    End Module
End Namespace
