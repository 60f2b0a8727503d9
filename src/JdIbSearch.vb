' Answers per-visit and per-user name lookups for one date from two in-memory dictionaries. The
' constructor only stores the date, so DataCollect must run before any lookup; otherwise every
' lookup misses and returns Nothing. A visit lookup yields the value stored for that visit, which
' can then be passed to GetUserName.
Imports cspModCommon

Public Class JdIbSearch
    Private ReadOnly _sn As SnCollect
    Private ReadOnly _user As UserNameCollect

    Public Sub New(ymd As String)
        _sn = New SnCollect(ymd)
        _user = New UserNameCollect()
    End Sub

    Public Sub DataCollect()
        _sn.Collect()
        _user.Collect()
    End Sub

    Public Function GetSnWereUserID(saup As String, chart As String, yuhyung As String, jinchal As String) As String
        Return _sn.GetUserID(saup, chart, yuhyung, jinchal)
    End Function

    Public Function GetUserName(id As String) As String
        ' A missed visit lookup returns Nothing, and passing Nothing here returns no name
        ' (Nothing).
        Return _user.GetUserName(id)
    End Function

    Private MustInherit Class CollectBase
        ''' <summary>
        ''' Starts empty and is replaced wholesale by each Collect call, so calling DataCollect
        ''' again reloads the data.
        ''' </summary>
        Public Property Dict As New Dictionary(Of String, String)
        Public MustOverride Sub Collect()
    End Class

    Private Class SnCollect
        Inherits CollectBase

        Private ReadOnly _ymd As String

        Private Function GetKey(saup As String, chart As String, yuhyung As String, jinchal As String) As String
            ' Joins the four parts with '|', so saup A, chart 12, yuhyung 1 and jinchal 3 give
            ' 'A|12|1|3'.
            Return $"{saup}|{chart}|{yuhyung}|{jinchal}"
        End Function

        Public Sub New(ymd As String)
            _ymd = ymd
        End Sub

        Public Overrides Sub Collect()
            Dim ret = SnRepository.GetSnsWereSunap(_ymd)
            ' ToDictionary throws when two rows produce the same four-part key, so duplicates
            ' abort the collection.
            Me.Dict = ret.ToDictionary(
                Function(x) GetKey(x.saup, x.chart, x.yuhyung, x.jinchal),
                Function(x) x.username)
        End Sub

        Public Function GetUserID(saup As String, chart As String, yuhyung As String, jinchal As String) As String
            Dim id As String = Nothing
            Me.Dict.TryGetValue(GetKey(saup, chart, yuhyung, jinchal), id)
            Return id
        End Function
    End Class

    Private Class UserNameCollect
        Inherits CollectBase

        Public Overrides Sub Collect()
            Dim ret = MemberData.GetList("user_id, user_name", Nothing)
            ' The same duplicate rule applies to user_id values, and a Nothing id would also make
            ' ToDictionary throw.
            Me.Dict = ret.ToDictionary(Function(x) x.id, Function(x) x.name)
        End Sub

        Public Function GetUserName(id As String) As String
            Dim name As String = Nothing
            If id IsNot Nothing Then Me.Dict.TryGetValue(id, name)
            Return name
        End Function
    End Class
End Class
