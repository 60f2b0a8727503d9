' Stand-in for the maker's cspModCommon.Bootstrapper: the program's service container. Screens ask it for the
' shared services by type; it holds the one progress-note subject (under both its cspModCommon and its
' pelnodexModCommon interface) that hands note text from one screen to the open progress-note screens.
Namespace cspModCommon
    Public NotInheritable Class Bootstrapper
        Public Shared ReadOnly Property Services As IServiceProvider = Build()

        Private Shared Function Build() As IServiceProvider
            Dim c As New ComponentModel.Design.ServiceContainer
            Dim subject As New ProgressNoteSubject
            c.AddService(GetType(IProgressNoteSubject), subject)
            c.AddService(GetType(pelnodexModCommon.IProgressNoteSubject), subject)
            Return c
        End Function
    End Class
End Namespace
