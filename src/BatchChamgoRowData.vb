' Bundles a BatchChamgoModel with a current and a previous JcModel for one row.
Imports cspModCommon

Public Class BatchChamgoRowData
    Public Property Bc As BatchChamgoModel
    Public Property Jc As JcModel
    Public Property PrevJc As JcModel
End Class
