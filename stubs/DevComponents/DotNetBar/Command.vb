' Stand-in for DevComponents.DotNetBar.Command: a named command; Execute raises Executed with the source.
Namespace DevComponents.DotNetBar
    Public Class Command
        Inherits System.ComponentModel.Component

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container?.Add(Me)
        End Sub

        Public Event Executed As EventHandler

        Public Property Name As String
        Public Property Text As String

        Public Sub Execute(Optional source As Object = Nothing)
            RaiseEvent Executed(If(source, Me), EventArgs.Empty)
        End Sub
    End Class
End Namespace
