' Stand-in for the plug-in cspChPrint.dll, class clsBarcode: prints a patient-safety wristband/barcode label on a
' label printer (a device). Plain stand-in: it prints the label's lines plainly, the barcode as its text, on the
' default Windows printer.
Namespace cspChPrint
    Public Class clsBarcode
        Public Sub PatientSafeBarCodePrint(s As Object, room As Object, barcode As Object, name As Object, etc As Object)
            Dim lines = {name, room, s, etc, barcode}.Select(Function(x) If(x, "").ToString()).Where(Function(x) x <> "").ToList()
            clsChPrint.PrintLines("Barcode", lines)
        End Sub
    End Class
End Namespace
