' Stand-in for the maker's pelnodexModCommon.Bootstrapper: the twin of cspModCommon.Bootstrapper (the same container).
Namespace pelnodexModCommon
    Public NotInheritable Class Bootstrapper
        Public Shared ReadOnly Property Services As IServiceProvider
            Get
                Return cspModCommon.Bootstrapper.Services
            End Get
        End Property
    End Class
End Namespace
