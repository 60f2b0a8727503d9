' Stand-in for the maker's DevExpressLib assembly: the value/text items of a ComboBoxEdit
' (DevExpressLib.ComboBoxEditL.Extensions); other files import the namespace and use nothing from it.
Imports System.Runtime.CompilerServices
Namespace DevExpressLib
    Friend Module DevExpressLibMarker
    End Module
End Namespace
Namespace DevExpressLib.ComboBoxEditL
    Public Module Extensions
        ''' <summary>An item shown as its text and standing for its value.</summary>
        Public Class ValueItem
            Public Property Value As Object
            Public Property Text As String
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class
        <Extension>
        Public Sub AddItem(cmb As DevExpress.XtraEditors.ComboBoxEdit, value As Object, text As String)
            cmb.Properties.Items.Add(New ValueItem With {.Value = value, .Text = text})
        End Sub
        ''' <summary>The value of the chosen item ("" when none).</summary>
        <Extension>
        Public Function GetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit) As String
            Dim it = TryCast(cmb.SelectedItem, ValueItem)
            Return If(it Is Nothing, "", CStr(If(it.Value, "")))
        End Function
        ''' <summary>Chooses the item of that value (none when no item has it).</summary>
        <Extension>
        Public Sub SetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit, value As Object)
            Dim v = CStr(If(value, ""))
            For i = 0 To cmb.Items.Count - 1
                Dim it = TryCast(cmb.Items(i), ValueItem)
                If it IsNot Nothing AndAlso CStr(If(it.Value, "")) = v Then cmb.SelectedIndex = i : Return
            Next
            cmb.SelectedIndex = -1
        End Sub
    End Module
End Namespace
