' Stand-in for DevComponents.DotNetBar.OfficeForm: the base Form of the screens, with the Office look kept as set.
Namespace DevComponents.DotNetBar
    Public Class OfficeForm
        Inherits System.Windows.Forms.Form

        Public Property EnableGlass As Boolean = True
        ''' <summary>Text shown in the title bar in place of Text where set.</summary>
        Public Property TitleText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class
End Namespace
