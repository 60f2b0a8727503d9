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
        ''' <summary>The depth of the group: 1 when only bunryu is set, 2 with etc2, 3 with etc3.</summary>
        Public ReadOnly Property GroupIndex As Integer
            Get
                Return If(Etc3 <> "", 3, If(Etc2 <> "", 2, 1))
            End Get
        End Property
    End Class
End Namespace
