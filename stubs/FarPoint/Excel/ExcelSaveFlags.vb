' Stand-in for FarPoint.Excel.ExcelSaveFlags: the option bits of saving a grid to an Excel file; the callers pass
' a number (CType(154, ExcelSaveFlags)).
Namespace FarPoint.Excel
    <Flags>
    Public Enum ExcelSaveFlags
        NoFlagsSet = 0
    End Enum
End Namespace
