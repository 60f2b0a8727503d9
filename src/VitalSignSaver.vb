Imports cspModCommon.modCommon
Imports cspModels.Cs2002

''' <summary>
''' vital sign 한 건(Record)을 저장한다. Record.Auto 가 0 보다 크면 그 행을 update, 아니면 insert 하고
''' 저장된 행의 AutoNumber 를 돌려준다. SignCode 는 insert 면 insign, update 면 upsign 에 들어간다.
''' </summary>
Public Class VitalSignSaver
    ''' <summary>
    ''' A Nothing value is stored as an empty string, as the If(SignCode, "") calls below show.
    ''' </summary>
    Public Property SignCode As String = ""
    Public Property Record As Vs

    ''' <summary>
    ''' Each name is used twice: prefixed with the table name as the column, and as the @ parameter
    ''' read from Record. Only the insert list has the patient and day keys and dc, so an update
    ''' never moves a row or changes its dc.
    ''' </summary>
    Private Shared ReadOnly InsertColumns As String() = {"saup", "chart", "ibymd", "ymd", "time", "yuhyung", "bscode", "jinchal", "suname", "nurse",
        "hulap1", "hulap2", "maekbak", "cheon", "hohup", "weight", "height", "bmi", "intake", "urine", "stools", "fluids", "blood", "aspiration",
        "drainage", "vomitus", "username", "glucose", "spo2", "etc1", "etc3", "etc4", "dc", "indate", "insign"}
    Private Shared ReadOnly UpdateColumns As String() = {"time", "nurse",
        "hulap1", "hulap2", "maekbak", "cheon", "hohup", "weight", "height", "bmi", "intake", "urine", "stools", "fluids", "blood", "aspiration",
        "drainage", "vomitus", "username", "glucose", "spo2", "etc1", "etc3", "etc4", "indate", "update", "upuser", "upsign"}

    Public Function InsertVitalSign(table As String) As Long
        If Record.Auto > 0 Then
            Record.Upsign = If(SignCode, "")
            ' With table "vs" this builds "vs_time = @time, vs_nurse = @nurse, …" and matches the
            ' row by vs_auto = @Auto.
            DpExecute(DbConnection, $"UPDATE {table} SET {String.Join(", ", UpdateColumns.Select(Function(c) $"{table}_{c} = @{c}"))} WHERE {table}_auto = @Auto",
                      Record, "cs2002")
            Return Record.Auto
        End If
        Record.Insign = If(SignCode, "")
        ' A new row always starts with dc "0", as VsRepository marks deleted rows with '1'.
        Record.Dc = "0"
        ' The insert and SELECT LAST_INSERT_ID() run as one command, so the returned value is the
        ' auto key MySQL gave the row just inserted.
        Return DpQueryFirst(Of Long)(DbConnection, $"INSERT INTO {table} ({String.Join(", ", InsertColumns.Select(Function(c) $"{table}_{c}"))})
VALUES ({String.Join(", ", InsertColumns.Select(Function(c) "@" & c))}); SELECT LAST_INSERT_ID();", Record, "cs2002")
    End Function
End Class
