' Stand-in for the plug-in cspHiraEFormIntf.dll, class clsHerbsCar: sends a car-insurance herbal consent to the
' review agency's e-form server. Plain stand-in: no such server is here, so nothing is sent (False).
Namespace cspHiraEFormIntf
    Public Class clsHerbsCar
        Public Function herbsCarSubmit(cdAuto As Object, rUser As Object) As Boolean
            Return False
        End Function
    End Class
End Namespace
