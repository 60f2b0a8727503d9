' Stand-in for the maker's cspModCommon.clsFixedForm: the grade shown for a filled fixed form: its score, in red
' when it reaches the form's risk score (baselist group 서식위험점수, code = form name), and its write date.
Namespace cspModCommon
    Public Class clsFixedForm
        Public Shared Function GetVTpByModel(formName As String, fm As FixedFormModel) As Tuple(Of String, Color, Date)
            Dim risk = Val(modCommon.BaseListValue("서식위험점수", formName))
            Dim color = If(risk > 0 AndAlso Val(fm.Score) >= risk, Drawing.Color.Red, Drawing.Color.Black)
            Return Tuple.Create(fm.Score, color, modCommon.getDate(fm.Ymd, Date.MinValue))
        End Function
    End Class
End Namespace
