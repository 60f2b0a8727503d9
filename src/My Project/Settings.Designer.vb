' The project's user settings (My.Settings): saved screen layouts, fonts, tree and sort choices,
' kept per user by the settings provider and written by Save.
Option Strict On
Option Explicit On

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property FirstChart_화면저장() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FirstChart_화면저장"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("FirstChart_화면저장") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FirstChart_PnlLeftWidth() As String
            Get
                Return CType(Me("FirstChart_PnlLeftWidth"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstChart_PnlLeftWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FirstChart_PanelsSizes() As String
            Get
                Return CType(Me("FirstChart_PanelsSizes"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstChart_PanelsSizes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FirstChart_PanelsCount() As String
            Get
                Return CType(Me("FirstChart_PanelsCount"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstChart_PanelsCount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("굴림, 9pt")>
        Public Property DoctorRecord_FontSetting() As Global.System.Drawing.Font
            Get
                Return CType(Me("DoctorRecord_FontSetting"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("DoctorRecord_FontSetting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_NodeSet() As Boolean
            Get
                Return CType(Me("DoctorRecord_NodeSet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_NodeSet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_NodeSet1() As Boolean
            Get
                Return CType(Me("DoctorRecord_NodeSet1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_NodeSet1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_NodeSet2() As Boolean
            Get
                Return CType(Me("DoctorRecord_NodeSet2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_NodeSet2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_AllLoad() As Boolean
            Get
                Return CType(Me("DoctorRecord_AllLoad"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_AllLoad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("Hangul")>
        Public Property DoctorRecord_ImeMode() As Global.System.Windows.Forms.ImeMode
            Get
                Return CType(Me("DoctorRecord_ImeMode"), Global.System.Windows.Forms.ImeMode)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.ImeMode)
                Me("DoctorRecord_ImeMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_HistoryDateReload() As Boolean
            Get
                Return CType(Me("DoctorRecord_HistoryDateReload"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_HistoryDateReload") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DoctorRecord_HistoryUtillNow() As Boolean
            Get
                Return CType(Me("DoctorRecord_HistoryUtillNow"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DoctorRecord_HistoryUtillNow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Jinchal_경과기록설정폰트적용() As Integer
            Get
                Return CType(Me("Jinchal_경과기록설정폰트적용"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Jinchal_경과기록설정폰트적용") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JdIb_IbSortJinchal() As String
            Get
                Return CType(Me("JdIb_IbSortJinchal"), String)
            End Get
            Set(ByVal value As String)
                Me("JdIb_IbSortJinchal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property NurseCode_BaseCheckIndex() As Integer
            Get
                Return CType(Me("NurseCode_BaseCheckIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NurseCode_BaseCheckIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property NurseCode_NodeSet() As Boolean
            Get
                Return CType(Me("NurseCode_NodeSet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NurseCode_NodeSet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property NurseRecords_Setting() As String
            Get
                Return CType(Me("NurseRecords_Setting"), String)
            End Get
            Set(ByVal value As String)
                Me("NurseRecords_Setting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property chkOrderDay() As Boolean
            Get
                Return CType(Me("chkOrderDay"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("chkOrderDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        <Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property CodeSearch_Sk_상병코드정렬() As Boolean
            Get
                Return CType(Me("CodeSearch_Sk_상병코드정렬"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CodeSearch_Sk_상병코드정렬") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ComPublic.My.MySettings
            Get
                Return Global.ComPublic.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
