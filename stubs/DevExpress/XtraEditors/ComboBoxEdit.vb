' Stand-in for DevExpress.XtraEditors.ComboBoxEdit: a ComboBox whose EditValue is the chosen item (or the
' typed text, Nothing when empty) and whose Properties hold its items and edit style.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
        Public Property MenuManager As Object

        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return SelectedItem
                Return If(Text = "", Nothing, Text)
            End Get
            Set(value As Object)
                Dim i = If(value Is Nothing, -1, Items.IndexOf(value))
                ' Under DropDownList, a value missing from the items is lost; the library's editor
                ' keeps any EditValue it is given.
                If i >= 0 OrElse value Is Nothing OrElse DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = i
                Else
                    SelectedIndex = -1
                    Text = value.ToString()
                End If
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Protected Overrides Sub OnTextUpdate(e As EventArgs)
            MyBase.OnTextUpdate(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class
End Namespace
