' Stand-in for the maker's cspModCommon.csCombo: combo boxes whose items carry several columns.
Namespace cspModCommon

    Public Class csCombo
        ''' <summary>Adds an item whose shown text is text and whose columns are text and the values given.</summary>
        Public Shared Sub ItemsAdd(combo As Object, text As String, ParamArray values As Object())
            Dim cols As New List(Of Object) From {text}
            cols.AddRange(values)
            combo.Items.Add(New Item With {.Text = text, .Columns = cols.ToArray()})
        End Sub
        ''' <summary>Column index of the selected item (0 = the code before a space or tab of the text); setting it selects
        ''' the first item whose column holds the value.</summary>
        Public Shared Property SelectedValue(combo As Object, Optional index As Integer = 0) As String
            Get
                Dim it = combo.SelectedItem
                If it Is Nothing Then Return ""
                If TypeOf it Is Item Then
                    Dim cols = CType(it, Item).Columns
                    Return If(index + 1 < cols.Length, CStr(If(cols(index + 1), "")), If(index = 0, CType(it, Item).Text, ""))
                End If
                Dim parts = CStr(it.ToString()).Split({" "c, vbTab(0), "|"c}, StringSplitOptions.RemoveEmptyEntries)
                Return If(index < parts.Length, parts(index).Trim(), "")
            End Get
            Set(value As String)
                For i = 0 To combo.Items.Count - 1
                    Dim it = TryCast(combo.Items(i), Item)
                    If it IsNot Nothing AndAlso index + 1 < it.Columns.Length AndAlso CStr(If(it.Columns(index + 1), "")) = value Then combo.SelectedIndex = i : Return
                Next
            End Set
        End Property
        Public Class Item
            Public Property Text As String
            Public Property Columns As Object()
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class
    End Class
End Namespace
