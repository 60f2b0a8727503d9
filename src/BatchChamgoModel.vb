' Holds a row of string fields read from a data reader, plus a dictionary that pairs each Spcode
' with one JcModel and a list of further JcModel entries. AddJcDict fills that dictionary through
' the lazily created JcDict property, so the two kinds of entries can be added in any order and
' merge under the same key. Age and the 정액구분 label are computed on each read.
Imports ConvenientLib.Common.Sqls
Imports cspModCommon

Public Class BatchChamgoModel
    Private _jcDict As Dictionary(Of String, (Jc As JcModel, PrevJcList As List(Of JcModel)))
    Public Sub AddJcDict(jcList As List(Of JcModel), isPrev As Boolean)
        For Each jc As JcModel In jcList
            ' When the key is absent this stays a default tuple with both fields Nothing, because
            ' the TryGetValue result is ignored.
            Dim jcTp As (Jc As JcModel, PrevJcList As List(Of JcModel)) = Nothing
            JcDict.TryGetValue(jc.Spcode, jcTp)
            If isPrev Then
                ' Sets the single Jc slot and keeps any list built by earlier calls; a repeated
                ' Spcode overwrites the earlier Jc.
                JcDict(jc.Spcode) = (jc, jcTp.PrevJcList)
            Else
                ' The tuple is a copy, so a new list only reaches the dictionary through the
                ' write-back below. An existing list is the stored object, so Add changes it in
                ' place.
                If jcTp.PrevJcList Is Nothing Then
                    jcTp.PrevJcList = New List(Of JcModel)
                End If
                jcTp.PrevJcList.Add(jc)
                JcDict(jc.Spcode) = (jcTp.Jc, jcTp.PrevJcList)
            End If
        Next
    End Sub
    Public Sub New()

    End Sub
    Public Sub New(dR As IDataReader)
        DataReaderEx.SetProperties(Me, dR)
    End Sub
    Public Property Saup As String
    Public Property Chart As String
    Public Property SuName As String
    Public Property Sex As String
    Public Property Birthday As String
    Public Property IbYmd As String
    Public Property StartYmd As String
    Public Property EndYmd As String
    Public Property Yuhyung As String
    Public Property Jinchal As String
    Public Property JinchalMyung As String
    Public Property BsCode As String
    Public Property 정액구분 As String
    Public ReadOnly Property 정액구분명칭 As String
        Get
            ' "1", "3" and "9" map to labels; any other code, including Nothing, gives Nothing.
            Select Case 정액구분
                Case "1"
                    Return "정액"
                Case "3"
                    Return "특정"
                Case "9"
                    Return "완화"
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property
    Public Property JcDict As Dictionary(Of String, (Jc As JcModel, PrevJcList As List(Of JcModel)))
        Get
            ' Created on first read, so AddJcDict never sees Nothing, even after the setter is
            ' given Nothing.
            If _jcDict Is Nothing Then
                _jcDict = New Dictionary(Of String, (Jc As JcModel, PrevJcList As List(Of JcModel)))
            End If
            Return _jcDict
        End Get
        Set(value As Dictionary(Of String, (Jc As JcModel, PrevJcList As List(Of JcModel))))
            _jcDict = value
        End Set
    End Property
    Public ReadOnly Property Age As Integer
        Get
            Return AgeCalculate2(StartYmd, Birthday)
        End Get
    End Property
End Class
