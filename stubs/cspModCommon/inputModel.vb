' Stand-in for the maker's cspModCommon.modCommon.inputModel (reached through Imports cspModCommon or cspModCommon.modCommon): a row of the input (입력 항목) table: a header or body row with its var1..varN values.
Namespace cspModCommon
    Partial Public Module modCommon
    Public Class inputModel
        Inherits ModelBase
        Public Const VarCount As Integer = 30
        Public Property Auto As Long
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Time As String = ""
        Public Property Gubun As String = ""
        Public Property Dup As Integer
        Public Property DC As String = ""
        Public Property Header As String = ""
        Public var As String() = Enumerable.Repeat("", VarCount).ToArray()
        ''' <summary>A model from a row (Nothing gives an empty one); columns named *var1..*varN fill var.</summary>
        Public Sub New(row As Object)
            If row Is Nothing Then Return
            SetProperties(row)
            Dim dr = TryCast(row, DataRow)
            If dr Is Nothing Then Return
            For Each c As DataColumn In dr.Table.Columns
                Dim m = Text.RegularExpressions.Regex.Match(c.ColumnName, "var(\d+)$", Text.RegularExpressions.RegexOptions.IgnoreCase)
                If m.Success AndAlso CInt(m.Groups(1).Value) >= 1 AndAlso CInt(m.Groups(1).Value) <= VarCount Then
                    var(CInt(m.Groups(1).Value) - 1) = If(IsDBNull(dr(c)), "", CStr(dr(c)))
                End If
            Next
        End Sub
    End Class
    End Module
End Namespace
