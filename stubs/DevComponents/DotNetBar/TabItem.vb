' Stand-in for DevComponents.DotNetBar.TabItem: a tab of a TabStrip.
Namespace DevComponents.DotNetBar
    Public Class TabItem
        Inherits System.ComponentModel.Component

        Private mText As String = ""
        Private mVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container?.Add(Me)
        End Sub

        Friend Event Changed As EventHandler

        Public Property Name As String
        Public Property Tag As Object
        Public Property AttachedControl As Control

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(v As String)
                mText = v
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class
End Namespace
