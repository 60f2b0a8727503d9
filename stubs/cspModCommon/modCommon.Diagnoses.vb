' Stand-in for the maker's cspModCommon.modCommon module (diagnosis part): the department, name and licence of a doctor, the visit
' before a date that has diagnoses, and the pairs of diagnoses not to be claimed together (skduplicate: gubun 2 the
' same visit, 4 the same claim).
Imports Dapper

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The department (2 digits) of the doctor jinchal in office on ymd ("" when none).</summary>
        Public Function JinchalKwamokSeek(jinchal As Object, ymd As Object) As String
            Return Trim(DoctorData.GetModel("doctor_code, doctor_kwamok", DoctorData.GetWhereSql_InDoctor(Trim(ReadString(ymd)), Trim(ReadString(jinchal)))).kwamok)
        End Function

        ''' <summary>The name of the doctor jinchal in office on ymd, with the licence number given back ("" when none).</summary>
        Public Function doctorMeonheoSeek(jinchal As Object, ymd As Object, Optional ByRef meonheo As String = "") As String
            Dim m = DoctorData.GetModel("doctor_code, doctor_myung, doctor_meonheo", DoctorData.GetWhereSql_InDoctor(Trim(ReadString(ymd)), Trim(ReadString(jinchal))))
            meonheo = Trim(m.meonheo)
            Return Trim(m.myung)
        End Function

        ''' <summary>The latest date before ymd on which the patient's visit of that kind has diagnoses (js + yyyyMM of the
        ''' site database, hjs for 한방), looked for back to a year before; "" when none.</summary>
        Public Function prevYmdSeek(saup As String, weibgu As String, chart As String, yuhyung As String, ymd As String,
                                    Optional it10 As String = "", Optional hanbang As Boolean = False, Optional mansung As String = "") As String
            If DbConnection Is Nothing OrElse Len(ymd) < 6 Then Return ""
            Dim db = WSREC.JinryoDir & saup
            Dim month = DateSerial(CInt(Left(ymd, 4)), CInt(Mid(ymd, 5, 2)), 1)
            For i = 0 To 12
                Dim t = If(hanbang, "hjs", "js") & month.AddMonths(-i).ToString("yyyyMM")
                If Not DataRows.TableExists(db, t) Then Continue For
                Dim found = DataRows.Scalar($"SELECT MAX(js_ymd) FROM `{t}` WHERE js_saup = @saup AND js_weibgu = @weibgu AND js_chart = @chart AND js_yuhyung = @yuhyung AND js_ymd < @ymd",
                                            New With {saup, weibgu, chart, yuhyung, ymd}, db)
                If found <> "" Then Return found
            Next
            Return ""
        End Function

        ''' <summary>True when the two codes are a pair not to be claimed together under gubun.</summary>
        Public Function skDuplicateSeek(code1 As String, code2 As String, gubun As String) As Boolean
            If DbConnection Is Nothing Then Return False
            Dim a = UCase(Replace(Trim(code1), ".", "")), b = UCase(Replace(Trim(code2), ".", ""))
            Return DataRows.Exists("SELECT 1 FROM skduplicate WHERE skd_gubun = @gubun AND ((skd_skcode1 = @a AND skd_skcode2 = @b) OR (skd_skcode1 = @b AND skd_skcode2 = @a)) LIMIT 1",
                                   New With {gubun, a, b})
        End Function
    End Module
End Namespace
