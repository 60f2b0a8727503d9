' Stand-in for the maker's cspModCommon.BesikListData: reads the besiklist (식이 list) table into BesikListModel.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class BesikListData
        ''' <summary>The first row of besiklist matching where (text after WHERE 1=1); Nothing when none.</summary>
        Public Shared Function GetModel(fields As String, where As String) As BesikListModel
            Return GetList(fields, where).FirstOrDefault()
        End Function
        Public Shared Function GetList(fields As String, where As String) As List(Of BesikListModel)
            Return GetList(Of BesikListModel)(fields, where)
        End Function
        ''' <summary>The rows as models of type T.</summary>
        Public Shared Function GetList(Of T As {BesikListModel, New})(fields As String, where As String) As List(Of T)
            Dim result As New List(Of T)
            Using r = modCommon.MyReader(modCommon.DbConnection, $"SELECT {fields} FROM besiklist WHERE 1=1 {where}", modCommon.WSREC.DBDir)
                While r.Read()
                    Dim m As New T
                    m.Fill(r)
                    result.Add(m)
                End While
            End Using
            Return result
        End Function
        ''' <summary>A patient's rows of a site from symd to eymd, newest first (the rows of changes first when topChanged).</summary>
        Public Function GetHistoryModels(saup As String, chart As String, symd As String, eymd As String, Optional topChanged As Boolean = False) As List(Of BesikListModel)
            Dim e = Function(v As String) MySqlHelper.EscapeString(If(v, ""))
            Dim list = GetList("*", $"AND bl_saup = '{e(saup)}' AND bl_chart = '{e(chart)}' AND bl_ymd >= '{e(symd)}' AND bl_ymd <= '{e(eymd)}' ORDER BY bl_ymd DESC")
            If topChanged Then list = list.OrderByDescending(Function(m) m.changed.Values.Contains("1")).ToList()
            Return list
        End Function
        ''' <summary>The text of meal k before the change: diet / guardian's diet / calories / memo.</summary>
        Public Shared Function GetPrevChangeText(k As String, bl As BesikListModel) As String
            If bl Is Nothing Then Return ""
            Return String.Join(" / ", {bl.name(k), bl.bname(k), bl.calory(k), bl.memo(k)})
        End Function
    End Class
End Namespace
