' Stand-in for the plug-in cspEMRAuth.dll, class clsEMRAuth (loaded by modCommon.DllReflection): the EMR
' certification and sign-pad service. Plain stand-in: no sign pad or certification server is here, so no signature
' is taken (EMRSignRequest answers False and leaves no file); xmlMakingNs writes the nursing record's certification
' document from what it is given.
Namespace cspEMRAuth
    Public Class clsEMRAuth
        ''' <summary>Sets up the sign pad; there is none.</summary>
        Public Sub EMRSignPadSetup(appPath As String)
        End Sub

        ''' <summary>Asks for a signature image at signFile; without a sign pad none is taken.</summary>
        Public Function EMRSignRequest(signFile As String, appPath As String) As Boolean
            Return False
        End Function

        ''' <summary>The certification document of a nursing record: chart, date, the patient part and the record part.</summary>
        Public Function xmlMakingNs(chart As String, ymd As String, injuk As String, ns As String, appPath As String) As String
            Dim doc As New XElement("EMR", New XElement("Chart", If(chart, "")), New XElement("Ymd", If(ymd, "")),
                                    New XElement("Patient", If(injuk, "")), New XElement("NursingRecord", If(ns, "")))
            Return doc.ToString()
        End Function
    End Class
End Namespace
