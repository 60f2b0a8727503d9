' Stand-in for DevExpress.Utils.Layout.StackPanel: a FlowLayoutPanel that lines its children up in one row or
' column; a child marked stretched takes the room the others leave.
Namespace DevExpress.Utils.Layout
    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly stretched As New List(Of Control)
        Private dir As StackPanelLayoutDirection

        Public Sub New()
            WrapContents = False
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' The border style is only stored and this panel draws no border for it, unlike
        ''' DevExpress, which draws the chosen border.
        ''' </summary>
        Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles

        Public Property LayoutDirection As StackPanelLayoutDirection
            Get
                Return dir
            End Get
            Set(value As StackPanelLayoutDirection)
                dir = value
                Select Case value
                    Case StackPanelLayoutDirection.RightToLeft : FlowDirection = FlowDirection.RightToLeft
                    Case StackPanelLayoutDirection.TopDown : FlowDirection = FlowDirection.TopDown
                    Case StackPanelLayoutDirection.BottomUp : FlowDirection = FlowDirection.BottomUp
                    Case Else : FlowDirection = FlowDirection.LeftToRight
                End Select
            End Set
        End Property

        Public Sub SetStretched(control As Control, stretch As Boolean)
            If stretch Then
                If Not stretched.Contains(control) Then stretched.Add(control)
            Else
                stretched.Remove(control)
            End If
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            Dim horizontal = dir = StackPanelLayoutDirection.LeftToRight OrElse dir = StackPanelLayoutDirection.RightToLeft
            Dim live = stretched.Where(Function(c) c.Parent Is Me AndAlso c.Visible).ToList()
            If live.Count > 0 Then
                Dim used = 0
                For Each c As Control In Controls
                    If c.Visible AndAlso Not live.Contains(c) Then used += If(horizontal, c.Width + c.Margin.Horizontal, c.Height + c.Margin.Vertical)
                Next
                Dim room = If(horizontal, ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical) - used
                For Each c In live
                    Dim sz = Math.Max(10, room \ live.Count - If(horizontal, c.Margin.Horizontal, c.Margin.Vertical))
                    If horizontal Then c.Width = sz Else c.Height = sz
                Next
            End If
            MyBase.OnLayout(levent)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
