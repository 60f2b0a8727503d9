Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports cspCalculateStructure.clsCalculateStructure
Imports ComVar
Imports cspModCommon.modCommon
Imports ComPublic.Prescription
Imports ComPublic.Prescription.Jaego
Imports ComPublic.Prescription.Tiw


Partial Public Class frmPrescriptions
End Class
