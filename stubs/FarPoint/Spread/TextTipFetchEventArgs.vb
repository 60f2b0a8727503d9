' Stand-in for FarPoint.Win.Spread.TextTipFetchEventArgs: the grid asks what tip to show over a cell; the handler fills TipText and ShowTip.
Namespace FarPoint.Win.Spread
    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Property TipText As String = ""
        Public Property ShowTip As Boolean
        Public Property WrapText As Boolean
        Public Property TipWidth As Integer

        Public Sub New(view As SpreadView, columnHeader As Boolean, rowHeader As Boolean, row As Integer, column As Integer)
            Me.View = view : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader : Me.Row = row : Me.Column = column
        End Sub
    End Class
End Namespace
