' Stand-in for the maker's pelnodexModCommon.modCommon, the twin of cspModCommon.modCommon under another
' name: each member hands over to cspModCommon.modCommon, so both share one connection and settings.
Imports MySql.Data.MySqlClient
Imports C = cspModCommon.modCommon

Namespace pelnodexModCommon
    Public Module modCommon
        Public ReadOnly Property DbConnection As MySqlConnection
            Get
                Return C.DbConnection
            End Get
        End Property
        Public ReadOnly Property WSREC As cspVarSetup.clsVarSetup.WsRecord
            Get
                Return C.WSREC
            End Get
        End Property
        Public Property USERNAME As String
            Get
                Return C.USERNAME
            End Get
            Set(value As String)
                C.USERNAME = value
            End Set
        End Property
        Public Function My_SELECT(conn As MySqlConnection, sql As String, Optional db As String = "") As DataTable
            Return C.My_SELECT(conn, sql, db)
        End Function
        Public Sub My_EXECUTE(conn As MySqlConnection, sql As String, Optional db As String = "", Optional ByRef newId As Long = 0)
            C.My_EXECUTE(conn, sql, db, newId)
        End Sub
        Public Function MyReader(conn As MySqlConnection, sql As String, Optional db As String = "") As MySqlDataReader
            Return C.MyReader(conn, sql, db)
        End Function
        Public Sub TableCreate(conn As MySqlConnection, template As String, db As String, table As String)
            C.TableCreate(conn, template, db, table)
        End Sub
        Public Sub TableCreate(conn As MySqlConnection, list As IEnumerable)
            C.TableCreate(conn, list)
        End Sub
        Public Function GetFieldStr_FromTable(db As String, table As String) As String
            Return C.GetFieldStr_FromTable(db, table)
        End Function
        Public Function Msg(text As Object, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 1, Optional caption As String = "") As DialogResult
            Return C.Msg(text, buttons, icon, caption)
        End Function
        Public Sub HanOn(ctl As Object)
            C.HanOn(ctl)
        End Sub
        Public Sub HanOff(ctl As Object)
            C.HanOff(ctl)
        End Sub
        Public Function SqlString(value As Object) As String
            Return C.SqlString(value)
        End Function
        Public Function Clamp(Of T As IComparable(Of T))(value As T, min As T, max As T) As T
            Return C.Clamp(value, min, max)
        End Function
        Public Function sFormat(value As Object, mask As String) As String
            Return C.sFormat(value, mask)
        End Function
        Public Function Bstrim(code As Object, Optional mode As Integer = 0) As String
            Return C.Bstrim(code, mode)
        End Function
        Public Function Dtrim(value As Object) As String
            Return C.Dtrim(value)
        End Function
        Public Function ServerTimeSeek() As String
            Return C.ServerTimeSeek()
        End Function
        Public Function DllReflection(fileName As String, className As String, ParamArray args As Object()) As Object
            Return C.DllReflection(fileName, className, args)
        End Function
        Public Function jinchalMyungSeek2(jinchal As String, ymd As String, ByRef doctorName As String, ByRef myung As String, ByRef meonheo As String, ByRef kwamok As String) As String
            Return C.jinchalMyungSeek2(jinchal, ymd, doctorName, myung, meonheo, kwamok)
        End Function
        Public Sub MCombox_Doctor(cmb As ComboBox, ymd As String, Optional withAll As Boolean = False, Optional hanbang As Boolean = False, Optional keyValue As Boolean = False)
            C.MCombox_Doctor(cmb, ymd, withAll, hanbang, keyValue)
        End Sub
        Public Sub MCombox_Saup(cmb As ComboBox, label As Control, Optional hanbang As Boolean = False)
            C.MCombox_Saup(cmb, label, hanbang)
        End Sub
        Public Function SqlStr(value As Object, Optional mode As Integer = 0) As String
            Return C.SqlStr(value, mode)
        End Function
        Public Function GetStr(value As Object, Optional mode As Integer = 0) As String
            Return C.GetStr(value, mode)
        End Function
        Public Function GetStrNew(value As Object, Optional mode As Integer = 0) As String
            Return C.GetStrNew(value, mode)
        End Function
        Public Function getDate(value As Object, Optional fallback As Date = Nothing) As Date
            Return C.getDate(value, fallback)
        End Function
        Public Function RoundD(value As Double, digits As Integer, Optional roundUp As Boolean = False, Optional mode As String = "") As Double
            Return C.RoundD(value, digits, roundUp, mode)
        End Function
        Public Function NumFormat(value As Object) As String
            Return C.NumFormat(value)
        End Function
        Public Function ptScheduleCheck(chart As String, ymd As String, time As String, ByRef reason As String) As Boolean
            Return C.ptScheduleCheck(chart, ymd, time, reason)
        End Function
        Public Function stayOverCheck(chart As String, ymd As String, time As String, ByRef reason As String) As Boolean
            Return C.stayOverCheck(chart, ymd, time, reason)
        End Function
        Public Function DpQuery(Of T)(conn As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As IEnumerable(Of T)
            Return C.DpQuery(Of T)(conn, sql, param, db)
        End Function
        Public Function DpExecute(conn As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As Integer
            Return C.DpExecute(conn, sql, param, db)
        End Function
        Public Function Transaction(conn As MySqlConnection, work As Func(Of Boolean)) As Boolean
            Return C.Transaction(conn, work)
        End Function
        Public Function Transaction(conn As MySqlConnection, work As Action) As Boolean
            Return C.Transaction(conn, work)
        End Function
        Public Sub SetGrid(panel As DevComponents.DotNetBar.SuperGrid.GridPanel, index As Integer, width As Integer, header As String,
                           alignment As DevComponents.DotNetBar.SuperGrid.Style.Alignment, editorKind As String, format As String, [readOnly] As Boolean)
            C.SetGrid(panel, index, width, header, alignment, editorKind, format, [readOnly])
        End Sub
        Public ReadOnly Property BaseListR As cspModCommon.BaseListRecord
            Get
                Return C.BaseListR
            End Get
        End Property
        Public Function GetRtf(text As String) As String
            Return C.GetRtf(text)
        End Function
        Public Function GetRTF_RemoveLastVbCrLf(rtf As String) As String
            Return C.GetRTF_RemoveLastVbCrLf(rtf)
        End Function
        Public Function GetRTFwithColor_RemoveLastVbCrLf(rtf As String) As String
            Return C.GetRTFwithColor_RemoveLastVbCrLf(rtf)
        End Function
    End Module
End Namespace
