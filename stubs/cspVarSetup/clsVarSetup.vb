' Stand-in for the maker's cspVarSetup.clsVarSetup: the records of the host's settings and users.
Namespace cspVarSetup
    Public Class clsVarSetup
        ''' <summary>The host's settings record (modCommon.WSREC).</summary>
        Public Structure WsRecord
            Public DBDir As String
        End Structure
    End Class
End Namespace
