' Stand-in for the maker's per-site setup record (modCommon.PatientSetupRecords(saup)), filled by the host.
Namespace cspModCommon
    Public Class PatientSetupRecord
        Public kSetup4 As String = "", kSetup10 As String = "", kSetup11 As String = "", kSetup28 As String = ""
        Public Yoyangno As String = "", SangHo As String = "", TelNo As String = ""
    End Class
End Namespace
