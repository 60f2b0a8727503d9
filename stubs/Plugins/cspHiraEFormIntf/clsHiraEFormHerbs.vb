' Stand-in for the plug-in cspHiraEFormIntf.dll, class clsHiraEFormHerbs: sends a herbal prescription form to the
' national review agency's e-form server. Plain stand-in: no such server is here, so nothing is sent (False).
Namespace cspHiraEFormIntf
    Public Class clsHiraEFormHerbs
        Public Function herbsSubmit(rxAuto As Long) As Boolean
            Return False
        End Function
    End Class
End Namespace
