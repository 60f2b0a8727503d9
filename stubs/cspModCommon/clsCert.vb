' Stand-in for the maker's cspModCommon.clsCert, the EMR digital-signature client. There is no certificate
' server here: the plain stand-in signs nothing, lets the user save, and reports each request as accepted.
Namespace cspModCommon

    Public Class clsCert
        ''' <summary>Certificate log-in: no certificate here, so never signed in.</summary>
        Public Shared Function Login(user As Object, Optional ask As Boolean = False, Optional silent As Boolean = False) As Boolean
            Return False
        End Function
        Public Shared Function Permission(user As Object, Optional isDelete As Boolean = False) As Boolean
            Return True
        End Function
        Public Shared Function RequestE(user As Object, kind As Integer, request As Integer, key As Cert.RequestKey, Optional a As Object = Nothing, Optional b As Object = Nothing) As Boolean
            Return True
        End Function
        Public Shared Function Request(user As Object, ParamArray args As Object()) As Boolean
            Return True
        End Function
    End Class
End Namespace
