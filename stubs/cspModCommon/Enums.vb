' Stand-ins for the maker's cspModCommon enums: the kinds of saved log and of signing request.
Namespace cspModCommon

    Public Enum SaveLogKind
        None = 0
        DefaultValue = 0
        Insert = 1
        Save = 1
        저장 = 1
        신규 = 1
        입력 = 1
        Update = 2
        Modify = 2
        수정 = 2
        변경 = 2
        U = 2
        Delete = 3
        삭제 = 3
        D = 3
        ActingSave = 4
        CertTimeModify = 8
        CertNSSave = 16
        CertNSModify = 32
        v4 = 40
        v5 = 50
        One = 60
        Trim = 61
        TorT = 62
        plan = 63
        간호관리기록 = 70
        간호관리기록U = 71
        간호관리기록D = 72
        BesikList_Insert = 80
        BesikList_Update = 81
        BesikList_Delete = 82
        WJCHAMGO_SAVE = 90
        SLK_ONLY = 256
        SLK_SIGN = 512
        SLK_AFTER = 1024
        SLK_CERT = 2048
    End Enum

    ''' <summary>The kind of record a signature request is for; a class of named values (not an Enum), so that a
    ''' file importing its members keeps Format and the like of Microsoft.VisualBasic.</summary>
    Public NotInheritable Class RequestKind
        Public ReadOnly Value As Integer
        Private ReadOnly _name As String
        Private Sub New(value As Integer, name As String)
            Me.Value = value : _name = name
        End Sub
        Public Shared ReadOnly RQK_n As New RequestKind(0, "RQK_n")
        Public Shared ReadOnly Chart As New RequestKind(1, "Chart")
        Public Shared ReadOnly 처방 As New RequestKind(2, "처방")
        Public Shared ReadOnly 경과기록 As New RequestKind(3, "경과기록")
        Public Shared ReadOnly 간호기록지 As New RequestKind(4, "간호기록지")
        Public Shared ReadOnly FirstChart As New RequestKind(5, "FirstChart")
        Public Shared ReadOnly EmrV4 As New RequestKind(6, "EmrV4")
        Public Shared ReadOnly OTC As New RequestKind(7, "OTC")
        Public Shared ReadOnly 수정 As New RequestKind(8, "수정")
        Public Shared ReadOnly 판독전송 As New RequestKind(9, "판독전송")
        Public Shared ReadOnly vs As New RequestKind(10, "vs")
        Public Overrides Function ToString() As String
            Return _name
        End Function
        Public Shared Widening Operator CType(k As RequestKind) As Integer
            Return If(k Is Nothing, 0, k.Value)
        End Operator
        Public Shared Operator =(a As RequestKind, b As RequestKind) As Boolean
            Return CInt(a) = CInt(b)
        End Operator
        Public Shared Operator <>(a As RequestKind, b As RequestKind) As Boolean
            Return CInt(a) <> CInt(b)
        End Operator
    End Class

    Public Enum ProgressState
        Begin
        Running
        Complete
    End Enum
End Namespace
