' Stand-in for the plug-in cspModCommon.dll, class clsModCommon (reached as modCommon.Ref.CspModCommon): the patient
' barcode label goes to a label printer, which is not here. Plain stand-in: it writes the label to the trace.
Namespace cspModCommon
    Public Class clsModCommon
        Public Sub PatientBarCode(chart As String, suname As String, bsCode As String, direct As Boolean)
            Trace.WriteLine($"clsModCommon: barcode label {chart} {suname} {bsCode} not printed (no label printer here).")
        End Sub
    End Class
End Namespace
