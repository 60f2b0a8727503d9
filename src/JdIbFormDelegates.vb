' The step delegates of the patient list: a step on the current sheet, a step on one row, and the tab set-up
' taking the ten tab names.
Public Delegate Sub RowAction()
Public Delegate Function RowFunc(Of T, TResult)(arg As T) As TResult
Public Delegate Sub TenArgAction(Of T1, T2, T3, T4, T5, T6, T7, T8, T9, T10)(a1 As T1, a2 As T2, a3 As T3, a4 As T4, a5 As T5, a6 As T6, a7 As T7, a8 As T8, a9 As T9, a10 As T10)
