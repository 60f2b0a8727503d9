' Fills a search combo box with four search-field choices, clearing it first so repeated calls
' never duplicate entries.
Imports DevComponents.DotNetBar.Controls

Namespace CodeSearch.Controller
Public Module Common
    Public Sub AddComboBoxOnSearch(cmb As ComboBoxEx)
        With cmb
            .Items.Clear()
            .Items.Add("코드")
            .Items.Add("명칭")
            .Items.Add("영문명칭")
            .Items.Add("과목")
        End With
    End Sub

End Module
End Namespace
