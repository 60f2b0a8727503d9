' Stand-in for the maker's cspModCommon.SettingsInt: named number settings of the baselist table (group Settings; 0 when no row).
Namespace cspModCommon
    Public Class SettingsInt
        Public Shared Property OutNursingStation As Integer
            Get
                Return CInt(Val(SettingsText.Read(NameOf(OutNursingStation))))
            End Get
            Set(value As Integer)
                SettingsText.Write(NameOf(OutNursingStation), CStr(value))
            End Set
        End Property
    End Class
End Namespace
