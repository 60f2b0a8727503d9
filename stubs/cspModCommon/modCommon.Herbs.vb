' Stand-in for the maker's cspModCommon.modCommon module (the 첩약 part): blobs in hand-built SQL and the
' check of an auto-insurance herbal class code.
Imports System.IO
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>Bytes as a literal of hand-built SQL: 0x... (NULL when there are none).</summary>
        Public Function Blob_To_Str(data As Byte()) As String
            If data Is Nothing OrElse data.Length = 0 Then Return "NULL"
            Return "0x" & BitConverter.ToString(data).Replace("-", "")
        End Function
        ''' <summary>The compressed bytes of a file (Nothing when the file is missing).</summary>
        Public Function CompressByte(file As String) As Byte()
            If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Return Nothing
            Return CompressByte(IO.File.ReadAllBytes(file))
        End Function
        ''' <summary>Checks an auto-insurance herbal class code: 변증코드 in hcheopsymptomcar, other indexes (처방방제분류) in
        ''' hcheopcar. An empty code needs no check; a code not on file gives a message.</summary>
        Public Function cfs_GetCheopCodeMatchKeyNumber(codeIndex As String, classCode As String) As (code As String, message As String)
            If Trim(classCode) = "" Then Return (code:="", message:="")
            Dim sql = If(Trim(codeIndex) = "변증코드", "SELECT hcsc_code FROM hcheopsymptomcar WHERE hcsc_code = @c LIMIT 1",
                                                        "SELECT hcc_code FROM hcheopcar WHERE hcc_code = @c LIMIT 1")
            Dim found = Trim(ReadString(DpQueryFirst(Of String)(DbConnection, sql, New With {.c = Trim(classCode)}, WSREC.DBDir)))
            If found = "" Then Return (code:="", message:=$"{codeIndex} `{classCode}` 코드가 없습니다.")
            Return (code:=found, message:="")
        End Function
    End Module
End Namespace
