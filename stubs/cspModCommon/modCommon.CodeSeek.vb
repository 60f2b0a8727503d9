' Stand-in for the maker's cspModCommon.modCommon module (code look-ups part): the names of fee/drug (ys), diagnosis
' (sk), bundle (mc), class (kt), doctor-room and nursing-phrase (cc) codes.
' 한방 reads the h-tables (hys, hsk, hmc, hkt).
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>A function that gives a value.</summary>
        Public Delegate Function ResultProvider(Of T)() As T

        ''' <summary>A command over parameterised SQL (@p0, @p1...) on a connection of its own, open on db ("" the shared database).</summary>
        Friend Function ParamCommand(db As String, sql As String, values As Object()) As MySqlCommand
            Dim c As New MySqlConnection(DbConnection.ConnectionString)
            c.Open()
            c.ChangeDatabase(If(db = "", WSREC.DBDir, db))
            Dim cmd As New MySqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        ''' <summary>The first value of a parameterised query (@p0, @p1...) on the shared database ("" when no row).</summary>
        Friend Function CodeScalar(sql As String, ParamArray values As Object()) As String
            Using cmd = ParamCommand("", sql, values), c = cmd.Connection
                Return Trim(ReadString(cmd.ExecuteScalar()))
            End Using
        End Function

        Private Function HTable(name As String, hanbang As Boolean) As String
            Return If(hanbang, "h", "") & name
        End Function

        ''' <summary>The name of a fee/drug code ("" when unknown).</summary>
        Public Function ysNameSeek(code As String, Optional hanbang As Boolean = False) As String
            Return CodeScalar($"SELECT ys_myung FROM {HTable("ys", hanbang)} WHERE ys_code = @p0 LIMIT 1", code)
        End Function

        ''' <summary>The Korean (mode "E": English) name of a diagnosis code in force on ymd; basis is its sk_imperfect mark.</summary>
        Public Function skMyungSeek(code As String, ymd As String, Optional hanbang As Boolean = False, Optional mode As String = "",
                                    Optional ByRef basis As String = "", Optional ByRef seCode As String = "") As String
            Using r = MyReaderP($"SELECT sk_kormyung, sk_engmyung, sk_imperfect FROM {HTable("sk", hanbang)} WHERE sk_code = @p0 AND sk_ymd <= @p1 ORDER BY sk_ymd DESC LIMIT 1", code, ymd)
                If Not r.Read() Then Return ""
                basis = Trim(ReadString(r("sk_imperfect")))
                Return Trim(ReadString(r(If(UCase(mode) = "E", "sk_engmyung", "sk_kormyung"))))
            End Using
        End Function

        ''' <summary>The name of a bundle code; bCode gets its department (mc_hmcode) and bun its class (mc_bunryu).</summary>
        Public Function mcNameSeek(code As String, ByRef bCode As String, ByRef bun As String, Optional hanbang As Boolean = False) As String
            Using r = MyReaderP($"SELECT mc_myung, mc_hmcode, mc_bunryu FROM {HTable("mc", hanbang)} WHERE mc_code = @p0", code)
                If Not r.Read() Then bCode = "" : bun = "" : Return ""
                bCode = Trim(ReadString(r("mc_hmcode")))
                bun = Trim(ReadString(r("mc_bunryu")))
                Return Trim(ReadString(r("mc_myung")))
            End Using
        End Function

        ''' <summary>The name of class code gubun+code in kt (the code itself when unknown).</summary>
        Public Function ktNameSeek(gubun As String, code As String, Optional hanbang As Boolean = False) As String
            Dim n = CodeScalar($"SELECT kt_myung FROM {HTable("kt", hanbang)} WHERE kt_code = @p0", gubun & code)
            Return If(n = "", code, n)
        End Function

        ''' <summary>The name of the doctor room in office on ymd (doctor_myung; "" when none).</summary>
        Public Function jinchalMyungSeek(jinchal As String, ymd As String, Optional mode As String = "") As String
            Return Trim(DoctorData.GetModel("*", DoctorData.GetWhereSql_InDoctor(ymd, jinchal)).myung & "")
        End Function

        ''' <summary>The phrase of nursing code (cc_gubun 07) code ("" when unknown).</summary>
        Public Function nurseSoSeek(code As String) As String
            Return CodeScalar("SELECT cc_myung FROM cc WHERE cc_gubun = '07' AND cc_code = @p0", code)
        End Function

        ''' <summary>The two phrases (cc_myung, cc_myung2) of a nursing bundle code; Nothing when unknown.</summary>
        Public Function nurseSoSeek2(code As String) As List(Of String)
            Using r = MyReaderP("SELECT cc_myung, cc_myung2 FROM cc WHERE cc_gubun = '07' AND cc_code = @p0", code)
                If Not r.Read() Then Return Nothing
                Return New List(Of String) From {Trim(ReadString(r("cc_myung"))), Trim(ReadString(r("cc_myung2")))}
            End Using
        End Function

        ''' <summary>True when the text has Latin letters and no Hangul.</summary>
        Public Function isEnglish(s As Object) As Boolean
            Dim t = ReadString(s)
            Return Not isKorean(t) AndAlso t.Any(Function(c) (c >= "A"c AndAlso c <= "Z"c) OrElse (c >= "a"c AndAlso c <= "z"c))
        End Function

        ''' <summary>The further condition of the diagnosis-name search (none in this stand-in).</summary>
        Public Function chekDBEogMedi() As String
            Return ""
        End Function

        ''' <summary>A reader over parameterised SQL on the shared database; closing it closes its connection.</summary>
        Friend Function MyReaderP(sql As String, ParamArray values As Object()) As MySqlDataReader
            Return ParamCommand("", sql, values).ExecuteReader(CommandBehavior.CloseConnection)
        End Function
    End Module
End Namespace
