' Checks a diagnosis code against other saved records before a batch-order save. The constructor
' loads, once, the js records from the given table that share the current jr record's saup,
' weibgu, chart, yuhyung and ymd. GetDup and IsSkCodeExists then read only that cached list, so
' rows saved after construction are not seen.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Partial Public Class frmSkCodes
    Partial Public Class BatchOrderJsSave
        Private _saveJs As jsRecord
        Private ReadOnly _itemRecord As ittRecord
        Private ReadOnly dbName As String
        Private ReadOnly _jsTable As String
        Private ReadOnly _currentRecord As jrRecord
        Private ReadOnly jsList As List(Of jsRecord)



        Sub New(dbName As String, jsTbl As String, jr As jrRecord, js As jsRecord, it As ittRecord)
            Me.dbName = dbName
            Me._jsTable = jsTbl
            Me._currentRecord = jr
            Me._saveJs = js
            Me._itemRecord = it
            jsList = GetJsList()
        End Sub

        ''' <summary>
        ''' Converts Nothing to an empty string before escaping, so every filter value can go
        ''' straight into the quoted WHERE text.
        ''' </summary>
        Private Shared Function SqlText(value As Object) As String
            Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, "").ToString())
        End Function

        Private Function GetJsList() As List(Of jsRecord)
            Dim where As String = String.Format("
AND js_saup = '{0}'
AND js_weibgu = '{1}'
AND js_chart = '{2}'
AND js_yuhyung = '{3}'
AND js_ymd = '{4}' ", SqlText(_currentRecord.Saup), SqlText(_currentRecord.Weibgu), SqlText(_currentRecord.Chart), SqlText(_currentRecord.Yuhyung), SqlText(_currentRecord.Ymd))

            Dim list = JsData.GetList(dbName, _jsTable, "js_skcode, js_symd, js_dup", where)
            Return list
        End Function

        Function GetDup() As Integer
            Dim dup As Integer
            If jsList.Count = 0 Then
                dup = 1
            Else
                ' The next sequence number is one past the highest existing Dup, not the count:
                ' existing 1, 2, 4 gives 5, and an empty list gives 1.
                dup = jsList.Select(Function(x) x.Dup).Max + 1
            End If
            Return dup
        End Function

        Function IsSkCodeExists() As Boolean
            ' Dots are removed only from the code being saved, and both sides are lowercased, so a
            ' saved "a01.2" matches a stored "A012" on the same Ymd.
            Dim exists = jsList.FindAll(Function(x) x.skCode?.ToLower() = _saveJs.skCode?.ToLower()?.Replace(".", "") AndAlso x.Ymd = _saveJs.Ymd).Count > 0
            Return exists
        End Function

    End Class
End Class
