' Shows a grid comparing item fields, marking changed ones in red, and asks whether to continue.
' The caller assigns jyDic before the form loads. The Load handler then runs FirstSetting, which
' adds one grid row per non-empty list. Most entries are "flag/value" strings that RVChgBool and
' RVstr split apart. Each button sets ContinueGo before disposing the form, so ContinueGo records
' which button closed it.
Imports cspModComSpread
Imports FarPoint.Win.Spread

Public Class frmJyUpdateChk
    ''' <summary>
    ''' Shortcut to the grid's active sheet; every cell write in FirstSetting goes through it.
    ''' </summary>
    Private ReadOnly Property sv As SheetView
        Get
            Return Me.sprJYchgList.ActiveSheet
        End Get
    End Property

    ''' <summary>
    ''' FirstSetting reads keys 0 to Count-1 by index, so keys must run consecutively from 0 or a
    ''' KeyNotFoundException is thrown. A non-empty list needs at least 17 items: code and name at 0
    ''' and 1 as plain text, then "flag/value" strings at 2 through 16.
    ''' </summary>
    Public jyDic As Dictionary(Of Integer, List(Of String))
    ''' <summary>
    ''' True after Continue and False after Exit; if the form is closed another way it keeps
    ''' whatever value it already had.
    ''' </summary>
    Public ContinueGo As Boolean

    Public Sub New()

        ' 디자이너에서  호출됩니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        modComSpread.SpreadSetCursor(Me)
    End Sub

    Private Sub FirstSetting()
        ' Tracks the next grid row separately from the dictionary key because empty lists are
        ' skipped. With keys 0, 1 and 2 where key 1 is empty, keys 0 and 2 land in rows 0 and 1.
        Dim intRow As Integer = 0

        With Me.sv
            For i As Integer = 0 To jyDic.Count - 1
                If jyDic(i).Count > 0 Then
                    ' The sheet grows by one row before that row is written, so RowCount always
                    ' equals the number of non-empty lists processed.
                    .RowCount += 1
                    modComSpread.CellX(Me.sv, intRow, "코드").Value = jyDic(i)(0)
                    modComSpread.CellX(Me.sv, intRow, "명칭").Value = jyDic(i)(1)
                    ' An empty G value is shown as "N" rather than left blank.
                    If RVstr(jyDic(i)(2)) <> "" Then
                        modComSpread.CellX(Me.sv, intRow, "G").Value = RVstr(jyDic(i)(2))
                    Else
                        modComSpread.CellX(Me.sv, intRow, "G").Value = "N"
                    End If
                    ' A flag part of "1" marks the field as changed; any other flag leaves the
                    ' default colour.
                    If RVChgBool(jyDic(i)(2)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "G").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "예").Value = RVstr(jyDic(i)(3))
                    If RVChgBool(jyDic(i)(3)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "예").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "일투").Value = RVstr(jyDic(i)(4))
                    If RVChgBool(jyDic(i)(4)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "일투").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "D").Value = RVstr(jyDic(i)(5))
                    If RVChgBool(jyDic(i)(5)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "D").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "총투").Value = RVstr(jyDic(i)(6))
                    If RVChgBool(jyDic(i)(6)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "총투").ForeColor = Color.Red
                    End If
                    ' For this column and the three after it, an empty value is left blank. A
                    ' changed flag then paints the background red instead of the text, so a change
                    ' to blank still stands out.
                    If RVstr(jyDic(i)(7)) <> "" Then
                        modComSpread.CellX(Me.sv, intRow, "용법").Value = RVstr(jyDic(i)(7))
                        If RVChgBool(jyDic(i)(7)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "용법").ForeColor = Color.Red
                        End If
                    Else
                        If RVChgBool(jyDic(i)(7)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "용법").BackColor = Color.Red
                        End If
                    End If
                    If RVstr(jyDic(i)(8)) <> "" Then
                        modComSpread.CellX(Me.sv, intRow, "위탁기관종류").Value = RVstr(jyDic(i)(8))
                        If RVChgBool(jyDic(i)(8)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관종류").ForeColor = Color.Red
                        End If
                    Else
                        If RVChgBool(jyDic(i)(8)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관종류").BackColor = Color.Red
                        End If
                    End If
                    If RVstr(jyDic(i)(9)) <> "" Then
                        modComSpread.CellX(Me.sv, intRow, "위탁기관코드").Value = RVstr(jyDic(i)(9))
                        If RVChgBool(jyDic(i)(9)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관코드").ForeColor = Color.Red
                        End If
                    Else
                        If RVChgBool(jyDic(i)(9)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관코드").BackColor = Color.Red
                        End If
                    End If
                    If RVstr(jyDic(i)(10)) <> "" Then
                        modComSpread.CellX(Me.sv, intRow, "위탁기관기호").Value = RVstr(jyDic(i)(10))
                        If RVChgBool(jyDic(i)(10)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관기호").ForeColor = Color.Red
                        End If
                    Else
                        If RVChgBool(jyDic(i)(10)) = "1" Then
                            modComSpread.CellX(Me.sv, intRow, "위탁기관기호").BackColor = Color.Red
                        End If
                    End If
                    ' The remaining columns write the value as is, even when empty, and colour
                    ' only the text.
                    modComSpread.CellX(Me.sv, intRow, "야").Value = RVstr(jyDic(i)(11))
                    If RVChgBool(jyDic(i)(11)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "야").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "공").Value = RVstr(jyDic(i)(12))
                    If RVChgBool(jyDic(i)(12)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "공").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "응").Value = RVstr(jyDic(i)(13))
                    If RVChgBool(jyDic(i)(13)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "응").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "검").Value = RVstr(jyDic(i)(14))
                    If RVChgBool(jyDic(i)(14)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "검").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "가루X").Value = RVstr(jyDic(i)(15))
                    If RVChgBool(jyDic(i)(15)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "가루X").ForeColor = Color.Red
                    End If
                    modComSpread.CellX(Me.sv, intRow, "따로포장").Value = RVstr(jyDic(i)(16))
                    If RVChgBool(jyDic(i)(16)) = "1" Then
                        modComSpread.CellX(Me.sv, intRow, "따로포장").ForeColor = Color.Red
                    End If
                    intRow += 1
                End If
            Next
        End With
    End Sub

    Private Function RVstr(ByVal rvString As String) As String
        ' Returns the text after the first "/": "1/ABC" gives "ABC", and "1/A/B" gives only "A". A
        ' string with no "/" splits into one element, so index 1 throws.
        RVstr = Split(rvString, "/")(1)
    End Function

    Private Function RVChgBool(ByVal rvString As String) As String
        ' Returns the text before the first "/": "0/X" gives "0". A string with no "/" is returned
        ' whole.
        RVChgBool = Split(rvString, "/")(0)
    End Function

    Private Sub frmJyUpdateChk_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The grid is filled only here, so jyDic must be set before the form is shown.
        Call FirstSetting()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ContinueGo = False
        ' Dispose closes the form, but the ContinueGo field set just above can still be read on
        ' the object.
        Me.Dispose()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ContinueGo = True
        ' Same closing path as Exit; only the stored answer differs.
        Me.Dispose()
    End Sub

End Class
