' Stand-in for the maker's holder of the plug-ins that modCommon.Ref names (cspModCommon).
Namespace cspModCommon
    ''' <summary>The plug-ins that modCommon.Ref names, created on first use.</summary>
    Public Class PluginRefs
        Private ReadOnly _made As New Dictionary(Of String, Object)
        Private Function Make(file As String, cls As String) As Object
            If Not _made.ContainsKey(file) Then _made(file) = modCommon.DllReflection(file, cls)
            Return _made(file)
        End Function
        Public ReadOnly Property CspSeek As Object
            Get
                Return Make("cspSeek.dll", "clsSeek")
            End Get
        End Property
        Public ReadOnly Property CspKicho As Object
            Get
                Return Make("cspKicho.dll", "clsKicho")
            End Get
        End Property
        Public ReadOnly Property CspModCommon As Object
            Get
                Return Make("cspModCommon.dll", "clsModCommon")
            End Get
        End Property
    End Class
End Namespace
