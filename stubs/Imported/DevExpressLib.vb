' Stand-in for the maker's DevExpressLib assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace DevExpressLib
    Friend Module DevExpressLibMarker
    End Module
End Namespace

Namespace DevExpressLib.ComboBoxEditL
    ''' <summary>Helpers on a combo editor whose items are codes with their names.</summary>
    Public Module Extensions
        Private Class CodeItem
            Public Code As String, Name As String, Shown As String
            Public Overrides Function ToString() As String
                If Shown IsNot Nothing Then Return Shown
                Return If(Name = "", Code, Code & "  " & Name)
            End Function
        End Class

        ''' <summary>Adds an item that stands for value and shows text.</summary>
        <Runtime.CompilerServices.Extension>
        Public Sub AddItem(cmb As DevExpress.XtraEditors.ComboBoxEdit, value As String, text As String)
            cmb.Properties.Items.Add(New CodeItem With {.Code = value, .Name = text, .Shown = text})
        End Sub

        ''' <summary>Fills the combo with the remark codes of the claim statement (br codes 70xx), an empty one first when asked.</summary>
        <Runtime.CompilerServices.Extension>
        Public Sub AddItemsOfMyungse(cmb As DevExpress.XtraEditors.ComboBoxEdit, addEmpty As Boolean)
            cmb.Properties.Items.Clear()
            If addEmpty Then cmb.Properties.Items.Add(New CodeItem With {.Code = "", .Name = ""})
            Dim dt = cspModCommon.My_SELECT(cspModCommon.DbConnection, "SELECT MID(br_code, 3) code, br_myung FROM br WHERE br_code LIKE '70%' ORDER BY br_code", cspModCommon.WSREC.DBDir)
            For Each r As DataRow In dt.Rows
                cmb.Properties.Items.Add(New CodeItem With {.Code = r("code") & "", .Name = Trim(r("br_myung") & "")})
            Next
        End Sub

        ''' <summary>The code of the chosen item (the typed text when none is chosen).</summary>
        <Runtime.CompilerServices.Extension>
        Public Function GetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit) As String
            Dim item = TryCast(cmb.SelectedItem, CodeItem)
            Return If(item Is Nothing, If(cmb.SelectedItem, cmb.Text) & "", item.Code)
        End Function

        ''' <summary>Chooses the item of the code given (none when no item has it).</summary>
        <Runtime.CompilerServices.Extension>
        Public Sub SetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit, code As String)
            For i = 0 To cmb.Properties.Items.Count - 1
                Dim item = TryCast(cmb.Properties.Items(i), CodeItem)
                If item IsNot Nothing AndAlso item.Code = code Then cmb.SelectedIndex = i : Return
            Next
            cmb.SelectedIndex = -1
        End Sub
    End Module
End Namespace
