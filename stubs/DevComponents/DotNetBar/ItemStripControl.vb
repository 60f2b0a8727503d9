' Base of the DotNetBar stand-ins that show a row of items (Bar, ItemPanel): a ToolStrip rebuilt from Items.
Namespace DevComponents.DotNetBar
    Public Class ItemStripControl
        Inherits System.Windows.Forms.Control

        Friend ReadOnly Strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}
        Private pending As Boolean

        Public Sub New()
            Controls.Add(Strip)
            AddHandler Items.Changed, Sub(s, e) RequestRebuild()
        End Sub

        Public ReadOnly Property Items As New BaseItemCollection

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 28)
            End Get
        End Property

        ' A change made inside an item's click is applied after the click has finished.
        Private Sub RequestRebuild()
            If Not IsHandleCreated Then
                Rebuild()
            ElseIf Not pending Then
                pending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  pending = False
                                                  Rebuild()
                                              End Sub))
            End If
        End Sub

        Private Sub Rebuild()
            Strip.SuspendLayout()
            Strip.Items.Clear()
            BaseItem.AddItems(Strip.Items, Items, False)
            Strip.ResumeLayout()
        End Sub
    End Class
End Namespace
