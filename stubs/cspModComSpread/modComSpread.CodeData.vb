' Stand-in for the maker's cspModComSpread.modComSpread (the code-data part): a cell's code text by column name and
' a code setting (baselist) found by its group and two code texts.
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Public Class CodeData
        Public Property Code As String = ""
        Public Property CodeName As String = ""
    End Class

    Partial Public Module modComSpread
        ''' <summary>The text of the row's cell in the column named name; name itself when the sheet has no such column.</summary>
        <Extension>
        Public Function GetCodeString(sheet As SheetView, row As Integer, name As String) As String
            Dim c = sheet.Columns(name)
            Return If(c Is Nothing, name, Trim(sheet.Cells(row, c.Index).Value & ""))
        End Function

        ''' <summary>The setting of group gubun (baselist bl_gubun) for the code (bl_code) and sub code (bl_etc1); Nothing when none.</summary>
        <Extension>
        Public Function GetCodeDataByString(sheet As SheetView, gubun As String, code As String, subCode As String) As CodeData
            Return cspModCommon.modCommon.DpQuery(Of CodeData)(cspModCommon.modCommon.DbConnection,
                "SELECT bl_code AS Code, bl_myung AS CodeName FROM baselist WHERE bl_gubun = @gubun AND bl_code = @code AND bl_etc1 = @subCode LIMIT 1",
                New With {gubun, code, subCode}, cspModCommon.modCommon.WSREC.DBDir).FirstOrDefault()
        End Function
    End Module
End Namespace
