' Stand-in for the maker's cspModCommon.CcModel: a row of the cc (증상 분류) table.
Namespace cspModCommon
    Public Class CcModel
        Inherits ModelBase
        Public Property Code As String = ""
        Public Property Myung As String = ""
        Public Property Bunryu As String = ""
        Public Property Etc1 As String = ""
        Public Property Etc2 As String = ""
        Public Property Etc3 As String = ""
        ''' <summary>The level of the group (groupbase gb_index): 0 when only bunryu is set, 1 with etc2, 2 with etc3.</summary>
        Public ReadOnly Property GroupIndex As Integer
            Get
                Return If(Etc3 <> "", 2, If(Etc2 <> "", 1, 0))
            End Get
        End Property
    End Class
End Namespace
