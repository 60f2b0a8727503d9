' Stand-in for the maker's pelnodexModCommon.SaveLogKind: the twin of cspModCommon.SaveLogKind (the same values).
Namespace pelnodexModCommon
    Public Enum SaveLogKind
        None = cspModCommon.SaveLogKind.None
        DefaultValue = cspModCommon.SaveLogKind.DefaultValue
        Insert = cspModCommon.SaveLogKind.Insert
        Save = cspModCommon.SaveLogKind.Save
        저장 = cspModCommon.SaveLogKind.저장
        신규 = cspModCommon.SaveLogKind.신규
        입력 = cspModCommon.SaveLogKind.입력
        Update = cspModCommon.SaveLogKind.Update
        Modify = cspModCommon.SaveLogKind.Modify
        수정 = cspModCommon.SaveLogKind.수정
        변경 = cspModCommon.SaveLogKind.변경
        U = cspModCommon.SaveLogKind.U
        Delete = cspModCommon.SaveLogKind.Delete
        삭제 = cspModCommon.SaveLogKind.삭제
        D = cspModCommon.SaveLogKind.D
        ActingSave = cspModCommon.SaveLogKind.ActingSave
        CertTimeModify = cspModCommon.SaveLogKind.CertTimeModify
        CertNSSave = cspModCommon.SaveLogKind.CertNSSave
        CertNSModify = cspModCommon.SaveLogKind.CertNSModify
        v4 = cspModCommon.SaveLogKind.v4
        v5 = cspModCommon.SaveLogKind.v5
        One = cspModCommon.SaveLogKind.One
        Trim = cspModCommon.SaveLogKind.Trim
        TorT = cspModCommon.SaveLogKind.TorT
        plan = cspModCommon.SaveLogKind.plan
        간호관리기록 = cspModCommon.SaveLogKind.간호관리기록
        간호관리기록U = cspModCommon.SaveLogKind.간호관리기록U
        간호관리기록D = cspModCommon.SaveLogKind.간호관리기록D
        BesikList_Insert = cspModCommon.SaveLogKind.BesikList_Insert
        BesikList_Update = cspModCommon.SaveLogKind.BesikList_Update
        BesikList_Delete = cspModCommon.SaveLogKind.BesikList_Delete
        WJCHAMGO_SAVE = cspModCommon.SaveLogKind.WJCHAMGO_SAVE
        SLK_ONLY = cspModCommon.SaveLogKind.SLK_ONLY
        SLK_SIGN = cspModCommon.SaveLogKind.SLK_SIGN
        SLK_AFTER = cspModCommon.SaveLogKind.SLK_AFTER
        SLK_CERT = cspModCommon.SaveLogKind.SLK_CERT
    End Enum
End Namespace
