' Reads and upserts the line rows of hcheopdatalist, each tied to a header through cdl_cdauto.
' HCheopDataRepository reads these lines under a header, and its Copy writes them again under a
' new header key.
Imports ConvenientLib.Common.Sqls
Imports cspCalculateStructure
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class HCheopDataListRepository

    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function

    ''' <summary>
    ''' Lines come back ordered by cdl_dup, and an unknown key yields an empty list.
    ''' </summary>
    Public Shared Function GetRecords(cdAuto As Long) As List(Of clsCalculateStructure.hCheopDataListRecord)
        Dim Query As String = $"
SELECT * FROM hcheopdatalist
WHERE cdl_cdauto = {cdAuto}
ORDER BY cdl_dup"

        Using dr = modCommon.My_Reader(DbConnection, Query, WSREC.DBDir)
            Dim list As New List(Of clsCalculateStructure.hCheopDataListRecord)

            Do While dr.Read
                Dim r As clsCalculateStructure.hCheopDataListRecord = Nothing
                DataReaderEx.SetFieldsFromStruct(r, dr)
                ' Yakjae is assigned from cdl_yakje after the generic field mapping has run.
                r.Yakjae = dr("cdl_yakje")

                list.Add(r)
            Loop

            Return list
        End Using

    End Function

    ''' <summary>
    ''' String fields go through SqlText while numbers are written as they are; on a duplicate key
    ''' the existing row takes every supplied value.
    ''' </summary>
    Public Shared Sub Save(cdl As cspModCommon.HCheopDataListModel)
        Dim query As String = $"
INSERT hcheopdatalist SET 
 cdl_cdauto = {cdl.Cdauto}
, cdl_code = '{SqlText(cdl.Code)}'
, cdl_yakje = '{SqlText(cdl.Yakje)}'
, cdl_volumn = {cdl.Volumn}
, cdl_danwi = '{SqlText(cdl.Danwi)}'
, cdl_dup = {cdl.Dup}
ON DUPLICATE KEY UPDATE
cdl_cdauto = VALUES(cdl_cdauto)
,cdl_code = VALUES(cdl_code)
,cdl_yakje = VALUES(cdl_yakje)
,cdl_volumn = VALUES(cdl_volumn)
,cdl_danwi = VALUES(cdl_danwi)
,cdl_dup = VALUES(cdl_dup) "
        My_EXECUTE(DbConnection, query, WSREC.DBDir)
    End Sub

End Class
