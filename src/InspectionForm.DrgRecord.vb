' Loads the most recent long-term-care DRG list entry for a chart from the ltcdrglist table into a
' caller-supplied model. It also declares a record layout with audit fields. ltcdrgRecordChk
' builds its query, runs it through the shared connection in modCommon, and copies the first
' returned row's columns into the model passed by reference. Its Boolean result tells the caller
' whether that model was filled.
Partial Public Class InspectionForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns True and fills LDR only when the chart has at least one row. When no row exists, LDR
    ''' is left exactly as the caller passed it.
    ''' </summary>
    Private Function ltcdrgRecordChk(ByVal Chart As String, ByRef LDR As cspModCommon.LtcDrgListModel) As Boolean
        Dim mySql As String = ""
        mySql += " SELECT ldl_c5_a, ldl_c5_b, ldl_c5_c, ldl_c5_d, ldl_c5_e, ldl_c5_f, ldl_c5_g, ldl_c5_h,
             ldl_c5_i, ldl_c5_j, ldl_c5_k, ldl_c5_l, ldl_c5_m, ldl_c5_n, 
             ldl_d1, ldl_d2, ldl_d3, ldl_d4, ldl_d5, ldl_d6, ldl_d7, ldl_d8, 
             ldl_d9, ldl_d10, ldl_e1, ldl_e2 FROM ltcdrglist
             WHERE ldl_chart = '{0}'"
        ' Nothing becomes an empty chart value. Backslashes and single quotes are doubled so the
        ' value stays inside the quoted literal; for example, A'1 becomes A''1. Sorting by
        ' ldl_auto descending with LIMIT 1 picks the row with the highest ldl_auto.
        mySql = String.Format(mySql & " ORDER BY ldl_auto DESC LIMIT 1", If(Chart, "").Replace("\", "\\").Replace("'", "''"))

        Dim rs As DataTable = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, mySql, cspModCommon.modCommon.WSREC.DBDir)

        If rs.Rows.Count <> 0 Then
            ' The unescaped chart argument is stored, not the form used in the SQL text.
            LDR.Chart = Chart
            ' Each column value is assigned as an Object and converted implicitly to the matching
            ' LDR member type.
            LDR.C5_a = rs.Rows(0)("ldl_c5_a")
            LDR.C5_b = rs.Rows(0)("ldl_c5_b")
            LDR.C5_c = rs.Rows(0)("ldl_c5_c")
            LDR.C5_d = rs.Rows(0)("ldl_c5_d")
            LDR.C5_e = rs.Rows(0)("ldl_c5_e")
            LDR.C5_f = rs.Rows(0)("ldl_c5_f")
            LDR.C5_g = rs.Rows(0)("ldl_c5_g")
            LDR.C5_h = rs.Rows(0)("ldl_c5_h")
            LDR.C5_i = rs.Rows(0)("ldl_c5_i")
            LDR.C5_j = rs.Rows(0)("ldl_c5_j")
            LDR.C5_k = rs.Rows(0)("ldl_c5_k")
            LDR.C5_l = rs.Rows(0)("ldl_c5_l")
            LDR.C5_m = rs.Rows(0)("ldl_c5_m")
            LDR.C5_n = rs.Rows(0)("ldl_c5_n")

            LDR.D1 = rs.Rows(0)("ldl_d1")
            LDR.D2 = rs.Rows(0)("ldl_d2")
            LDR.D3 = rs.Rows(0)("ldl_d3")
            LDR.D4 = rs.Rows(0)("ldl_d4")
            LDR.D5 = rs.Rows(0)("ldl_d5")
            LDR.D6 = rs.Rows(0)("ldl_d6")
            LDR.D7 = rs.Rows(0)("ldl_d7")
            LDR.D8 = rs.Rows(0)("ldl_d8")
            LDR.D9 = rs.Rows(0)("ldl_d9")
            LDR.D10 = rs.Rows(0)("ldl_d10")

            LDR.E1 = rs.Rows(0)("ldl_e1")
            LDR.E2 = rs.Rows(0)("ldl_e2")


            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Holds one record keyed by Auto and nsAuto, with patient identity, a classification code, a
    ''' check and value pair, and audit metadata.
    ''' </summary>
    Private Structure nsDRGRecord
        Dim Auto As Double          '숫자키
        Dim nsAuto As Double        '숫자키

        Dim Ymd As String           '기록일자
        Dim Chart As String         '차트번호
        Dim Suname As String        '수진자명
        Dim Sex As String           '성별
        Dim Nai As String           '나이

        Dim bsCode As String        '구분코드
        Dim Code As String          '간병등급(1),장기요양 인지지원(2)
        Dim Neyong As String        '내용 

        Dim Chk As String           '체크값
        Dim Value As String         '값
        Dim Bigo As String          '선택분류

        ''' <summary>
        ''' The in, up and dc prefixes group the audit fields for insert, update and delete. Each
        ''' group has a time, a user, a signature and a certificate.
        ''' </summary>
        Dim Dc As String           '삭제유무
        Dim inDate As String       '입력시간
        Dim [Update] As String     '최종변경시간
        Dim dcDate As String       '삭제시간

        Dim inUser As String       '입력자
        Dim upUser As String       '변경자
        Dim dcUser As String       '삭제자

        Dim inSign As String       '입력자 사인
        Dim upSign As String       '변경자 사인
        Dim dcSign As String       '삭제자 사인

        Dim inCert As String       '입렵자 인증서
        Dim upCert As String       '변경자 인증서
        Dim dcCert As String       '삭제자 인증서

        Dim COMNAME As String      '입력PC명

        Dim Etc1 As String         'ETC1
        Dim Etc2 As String         'ETC2
        Dim Etc3 As String         'ETC3
        Dim Etc4 As String         'ETC4
        Dim Etc5 As String         'ETC5
    End Structure


End Class
