' Stand-in for DevExpress.XtraEditors.DropDownButton: a button with an arrow part on its right; a click on
' the arrow drops its popup menu down, a click elsewhere is an ordinary Click.
Namespace DevExpress.XtraEditors
    Public Class DropDownButton
        Inherits SimpleButton

        Private Const ArrowWidth As Integer = 16
        Private downOnArrow As Boolean

        Public Property DropDownControl As Object

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            downOnArrow = DropDownControl IsNot Nothing AndAlso e.X >= Width - ArrowWidth
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If downOnArrow Then
                downOnArrow = False
                Dim pop = TryCast(DropDownControl, DevExpress.XtraBars.PopupMenu)
                If pop IsNot Nothing Then pop.ShowPopup(PointToScreen(New Point(0, Height)))
                Return
            End If
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If DropDownControl Is Nothing Then Return
            Dim x = Width - ArrowWidth
            pevent.Graphics.DrawLine(SystemPens.ControlDark, x, 4, x, Height - 5)
            Dim cx = x + ArrowWidth \ 2, cy = Height \ 2
            pevent.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
        End Sub
    End Class
End Namespace
