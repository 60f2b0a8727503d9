' Stand-in for DevComponents.DotNetBar.Controls.TextBoxDropDown: a TextBox with a clear button and a drop-down
' button that shows its DropDownControl below the box.
Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxDropDown
        Inherits System.Windows.Forms.TextBox

        Private mDropDown As Control
        Private popup As ToolStripDropDown

        Public Sub New()
            ButtonDropDown = New TextBoxButton(Me) With {.Text = "▼"}
            ButtonCustom = New TextBoxButton(Me)
            AddHandler ButtonCustom.Button.Click, Sub(s, e) RaiseEvent ButtonCustomClick(Me, e)
            AddHandler ButtonDropDown.Button.Click, AddressOf DropDownClicked
        End Sub

        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonDropDownClick As System.ComponentModel.CancelEventHandler

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonCustom As TextBoxButton
        Public ReadOnly Property ButtonDropDown As TextBoxButton
        ''' <summary>
        ''' Stored only, so the box here draws as a plain TextBox, whereas DotNetBar renders the box
        ''' in this style.
        ''' </summary>
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle

        ' The drop-down control is kept out of sight until the drop-down button opens it.
        Public Property DropDownControl As Control
            Get
                Return mDropDown
            End Get
            Set(v As Control)
                mDropDown = v
                popup = Nothing
                If v IsNot Nothing Then v.Visible = False
            End Set
        End Property

        Private Sub DropDownClicked(sender As Object, e As EventArgs)
            Dim ce As New System.ComponentModel.CancelEventArgs
            RaiseEvent ButtonDropDownClick(Me, ce)
            If ce.Cancel OrElse mDropDown Is Nothing Then Return
            If popup Is Nothing Then
                mDropDown.Visible = True
                popup = New ToolStripDropDown With {.Padding = Padding.Empty}
                popup.Items.Add(New ToolStripControlHost(mDropDown) With {.Margin = Padding.Empty, .AutoSize = False, .Size = mDropDown.Size})
            End If
            popup.Show(Me, New Point(0, Height))
        End Sub
    End Class
End Namespace
