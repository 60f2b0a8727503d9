' Stand-in for the maker's cspModCommon.JdData and JdModel: the reception rows (jd) of a visit.
Namespace cspModCommon
    Public Class JdModel
        Inherits ModelBase
        Public Property saup As String = ""
        Public Property chart As String = ""
        Public Property ymd As String = ""
        Public Property yuhyung As String = ""
        Public Property jinchal As String = ""
        Public Property time As String = ""
        Public Property check As String = ""
        Public Property etc6 As String = ""
        Public Property etc9 As String = ""
        Public Property etc14 As String = ""
        Public Property etc15 As String = ""
        Public Property etc20 As String = ""
    End Class
    Public Class JdData
        ''' <summary>The jd rows of the visit (a Nothing key is not narrowed on) that also match where.</summary>
        Public Shared Function GetList(fields As String, saup As String, chart As String, ymd As String, yuhyung As String, jinchal As String, Optional where As String = "") As List(Of JdModel)
            Dim keys = String.Concat({("saup", saup), ("chart", chart), ("ymd", ymd), ("yuhyung", yuhyung), ("jinchal", jinchal)} _
                .Where(Function(k) k.Item2 IsNot Nothing).Select(Function(k) $" AND jd_{k.Item1} = @{k.Item1}"))
            Return DataRows.Load(Of JdModel)("jd", fields, keys & " " & where, param:=New With {saup, chart, ymd, yuhyung, jinchal})
        End Function
    End Class
End Namespace
