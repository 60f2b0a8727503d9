' Stand-in for the maker's cspModCommon.BaseListData: switches read from the baselist table when asked: the row
' bl_gubun = group (병동, 연동관련, 첩약...), bl_code = the switch's name; on when bl_myung is "1", "Y" or "True".
Namespace cspModCommon
    Public Class BaseListData
        Public Shared ReadOnly Property 병동 As New G병동
        Public Shared ReadOnly Property 식이표시 As New G식이표시
        Public Shared ReadOnly Property 연동관련 As New G연동관련
        Public Shared ReadOnly Property 첩약 As New G첩약
        Public Shared ReadOnly Property 출력 As New G출력
        Public MustInherit Class Group
            Protected Function Read(group As String, name As String) As Boolean
                If modCommon.DbConnection Is Nothing Then Return False
                Dim v = modCommon.BaseListValue(group, name).ToUpper()
                Return v = "1" OrElse v = "Y" OrElse v = "TRUE"
            End Function
            ''' <summary>Saves a switch the screen changes ("1"/"0"), adding its row when missing.</summary>
            Protected Sub Write(group As String, name As String, value As Boolean)
                Dim p = New With {.g = group, .c = name, .v = If(value, "1", "0")}
                If modCommon.DpExecute(modCommon.DbConnection, "UPDATE baselist SET bl_myung = @v WHERE bl_gubun = @g AND bl_code = @c", p, modCommon.WSREC.DBDir) = 0 Then
                    modCommon.DpExecute(modCommon.DbConnection, "INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES (@g, @c, @v)", p, modCommon.WSREC.DBDir)
                End If
            End Sub
        End Class
        Public Class G병동
            Inherits Group
            Public ReadOnly Property Dietcc추가 As Boolean
                Get
                    Return Read("병동", NameOf(Dietcc추가))
                End Get
            End Property
            Public ReadOnly Property Diet종류추가 As Boolean
                Get
                    Return Read("병동", NameOf(Diet종류추가))
                End Get
            End Property
            Public ReadOnly Property IOSheet수분섭취량포함안함 As Boolean
                Get
                    Return Read("병동", NameOf(IOSheet수분섭취량포함안함))
                End Get
            End Property
            Public ReadOnly Property 과거력최초작성일시표시안함 As Boolean
                Get
                    Return Read("병동", NameOf(과거력최초작성일시표시안함))
                End Get
            End Property
            Public ReadOnly Property 상병출력여부 As Boolean
                Get
                    Return Read("병동", NameOf(상병출력여부))
                End Get
            End Property
            Public ReadOnly Property 입원처방전출력여부 As Boolean
                Get
                    Return Read("병동", NameOf(입원처방전출력여부))
                End Get
            End Property
            Public ReadOnly Property 간호시간순서NDE As Boolean
                Get
                    Return Read("병동", NameOf(간호시간순서NDE))
                End Get
            End Property
        End Class
        Public Class G식이표시
            Inherits Group
            Public ReadOnly Property 마지막식이자동입력 As Boolean
                Get
                    Return Read("식이표시", NameOf(마지막식이자동입력))
                End Get
            End Property
        End Class
        Public Class G연동관련
            Inherits Group
            Public ReadOnly Property 자동차보험 As Boolean
                Get
                    Return Read("연동관련", NameOf(자동차보험))
                End Get
            End Property
            Public ReadOnly Property 한방추나요법 As Boolean
                Get
                    Return Read("연동관련", NameOf(한방추나요법))
                End Get
            End Property
        End Class
        Public Class G첩약
            Inherits Group
            Public Property 병동코드사용 As Boolean
                Get
                    Return Read("첩약", NameOf(병동코드사용))
                End Get
                Set(value As Boolean)
                    Write("첩약", NameOf(병동코드사용), value)
                End Set
            End Property
            Public Property 자보청구사용 As Boolean
                Get
                    Return Read("첩약", NameOf(자보청구사용))
                End Get
                Set(value As Boolean)
                    Write("첩약", NameOf(자보청구사용), value)
                End Set
            End Property
            Public Property 자보탕전료사용 As Boolean
                Get
                    Return Read("첩약", NameOf(자보탕전료사용))
                End Get
                Set(value As Boolean)
                    Write("첩약", NameOf(자보탕전료사용), value)
                End Set
            End Property
        End Class
        Public Class G출력
            Inherits Group
            Public ReadOnly Property DocOdrSheet시간표시안함 As Boolean
                Get
                    Return Read("출력", NameOf(DocOdrSheet시간표시안함))
                End Get
            End Property
        End Class
    End Class
End Namespace
