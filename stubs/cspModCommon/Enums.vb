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

    Public Enum RequestKind
        RQK_n = 0
        Chart = 1
        처방 = 2
        경과기록 = 3
        간호기록지 = 4
        FirstChart = 5
        EmrV4 = 6
        OTC = 7
        수정 = 8
        판독전송 = 9
        vs = 10
    End Enum

    Public Enum ProgressState
        Begin
        Running
        Complete
    End Enum
End Namespace
