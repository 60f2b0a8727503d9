' Stand-in for the plug-in cspPreventDrugShopping.dll, class clsPDS: the client of the narcotics reporting module
' (an outside server). Plain stand-in: the server is never reachable here (SvrChk is False, so the callers report the
' failed connection); the checks that would ask it find nothing, and failures are written to the trace.
Namespace cspPreventDrugShopping
    Public Class clsPDS
        Public Function SvrChk(saup As String) As Boolean
            Return False
        End Function

        Public Function SelfDrugChk(saup As String, yCode As String) As Task(Of Boolean)
            Return Task.FromResult(False)
        End Function

        Public Function PatientDoctorChk(chart As String, jinchal As String, saup As String) As Task(Of String)
            Return Task.FromResult("")
        End Function

        Public Function DrugChk(saup As String, yCode As String) As Task(Of String)
            Return Task.FromResult("")
        End Function

        Public Function PatientExceptionChk(jinchal As String, chart As String, result As Object, saup As String) As Task(Of Boolean)
            Return Task.FromResult(False)
        End Function

        Public Function PDSCall(jumin As String, jinchal As String, ysCode As String, jy28 As String, saup As String) As Boolean
            Return False
        End Function

        Public Function PDSmsg(jumin As String, jinchal As String, saup As String, msgCode As String) As Boolean
            Return False
        End Function

        Public Sub PDSFailLog(failData As Object)
            Trace.WriteLine("PDS: " & If(failData, "").ToString())
        End Sub
    End Class
End Namespace
