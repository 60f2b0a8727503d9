' Stand-in for DevComponents.DotNetBar.ComboBoxItem: a drop-down box within a bar (its text typed or picked from the list), kept on one ToolStripComboBox.
Namespace DevComponents.DotNetBar
    Public Class ComboBoxItem
        Inherits BaseItem

        Private WithEvents box As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}
        Private mFontCombo As Boolean

        ''' <summary>The box is released with its bar; left to the finalizer, Mono's host would lay out a bar already gone.</summary>
        Public Sub New()
            GC.SuppressFinalize(box)
        End Sub

        Public Event SelectedIndexChanged As EventHandler

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return box.Items
            End Get
        End Property

        Public Property ComboWidth As Integer
            Get
                Return box.Width
            End Get
            Set(v As Integer)
                box.Size = New Size(v, box.Height)
            End Set
        End Property

        Public Property DropDownHeight As Integer
            Get
                Return box.DropDownHeight
            End Get
            Set(v As Integer)
                box.DropDownHeight = v
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return box.DropDownWidth
            End Get
            Set(v As Integer)
                box.DropDownWidth = v
            End Set
        End Property

        Public Property ItemHeight As Integer

        ' Lists the installed font families when set.
        Public Property FontCombo As Boolean
            Get
                Return mFontCombo
            End Get
            Set(v As Boolean)
                mFontCombo = v
                If v AndAlso box.Items.Count = 0 Then
                    For Each f In FontFamily.Families
                        box.Items.Add(f.Name)
                    Next
                End If
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return box.SelectedItem
            End Get
            Set(v As Object)
                box.SelectedItem = v
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return box.SelectedIndex
            End Get
            Set(v As Integer)
                box.SelectedIndex = v
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return box.Text
            End Get
            Set(v As String)
                box.Text = v
            End Set
        End Property

        Private Sub box_SelectedIndexChanged(sender As Object, e As EventArgs) Handles box.SelectedIndexChanged
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Friend Overrides Function MakeStripItem(inMenu As Boolean) As ToolStripItem
            box.Available = Visible
            box.Enabled = Enabled
            Return box
        End Function
    End Class
End Namespace
