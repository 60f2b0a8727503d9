' Finds which of the given order codes already appear among today's orders and lets the user
' review them. Only when WSREC.cs20_2_중복체크 is set, the constructor scans the 진료내역 sheet, and the
' 타과오더 sheet if enabled, into _dupJyList. ShowChecking hands that list to FrmDuplicateChecking,
' whose callback stores a list in _dataList, which IsDuplicated then consumes per code.
Imports cspModComSpread.modComSpread
Imports cspModCommon.modCommon
Imports cspCalculateStructure
Imports FarPoint.Win.Spread

Public Class DuplicateHelper
    Private ReadOnly _spread As FpSpread
    Private ReadOnly _ysCodes As IEnumerable(Of String)
    Private ReadOnly _ymd As String

    ''' <summary>
    ''' Stays empty when the check flag is off, which turns ShowChecking and IsDuplicated into
    ''' no-ops.
    ''' </summary>
    Private ReadOnly _dupJyList As New List(Of DuplicateJy)
    Private _dataList As List(Of DuplicateJy)


    Sub New(ByVal spread As FpSpread, ByVal ysCodes As IEnumerable(Of String), ByVal ymd As String)
        _spread = spread
        _ysCodes = ysCodes
        _ymd = ymd

        If WSREC.cs20_2_중복체크 Then
            AddDupJyListByJinryoList()
            AddDupJyListByOtherList()
        End If
    End Sub

    Private Sub AddDupJyListByJinryoList()
        Dim sheet As SheetView = _spread.Sheets("진료내역")

        For Each code In _ysCodes
            ' Exit For leaves only this row loop, so each code adds at most one 진료내역 entry, from
            ' its first matching row.
            For i As Integer = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim ysCode = Trim(CStr(CellX(sheet, i, "코드").Value))
                Dim ysMyung = Trim(CStr(CellX(sheet, i, "명칭").Value))
                Dim bDC = (Trim(CStr(CellX(sheet, i, "DC").Value)) = "1")

                ' Skips hidden rows, rows whose DC cell is "1", and blank codes; codes are
                ' compared case-insensitively.
                If sheet.Rows(i).Visible AndAlso bDC = False AndAlso
                   Not String.IsNullOrWhiteSpace(ysCode) AndAlso
                   UCase(ysCode) = UCase(code) Then
                    _dupJyList.Add(New DuplicateJy With {
                        .YsCode = ysCode,
                        .YsMyung = ysMyung
                    })
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub AddDupJyListByOtherList()
        '타과의 오늘 처방도 중복으로 체크
        If UCase(Mid(WSREC.Setup2, 5, 1)) = "Y" Then
            With _spread.Sheets("타과오더")
                For Each code In _ysCodes
                    For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                        ' Only rows whose first cell's Tag holds a jyRecord count; with no Exit
                        ' For here, one code can add an entry for every matching row.
                        If TypeOf (.Cells(i, 0).Tag) Is clsCalculateStructure.jyRecord Then
                            Dim jy As clsCalculateStructure.jyRecord = .Cells(i, 0).Tag

                            If UCase(jy.ysCode) = UCase(code) Then
                                Dim jinchal = jy.Jinchal
                                Dim ymd = _ymd
                                Dim jinMyung = jinchalMyungSeek(jinchal, ymd, "")

                                _dupJyList.Add(New DuplicateJy With {
                                    .YsCode = jy.ysCode,
                                    .YsMyung = jy.Myung,
                                    .IsOtherOrders = True,
                                    .OtherJinchal = jy.Jinchal,
                                    .OtherJinMyung = jinMyung
                                })
                            End If
                        End If
                    Next
                Next
            End With
        End If
    End Sub

    Public Function IsDuplicated(ByVal ysCode As String) As Boolean
        ' Before the form has returned a list, every code counts as duplicated, even one not in
        ' _dupJyList.
        If _dupJyList.Count = 0 Then
            Return False
        ElseIf _dataList Is Nothing Then ' 중복체크창 오픈 안 된 경우
            Return True ': 중복됌.
        ElseIf _dataList.Count = 0 Then
            Return False
        End If

        Dim dup As DuplicateJy = _dataList.Find(Function(x) x.YsCode = ysCode)

        ' The match is removed, so a repeated call with the same code sees the next entry or
        ' returns False; entries the user checked report False.
        If dup IsNot Nothing Then
            _dataList.Remove(dup) ': 중복된 코드보여주고, 그걸 삭제하면서, 모두 체크될 때 까지 실행..

            Return Not dup.Checked
        Else
            Return False
        End If
    End Function

    Public Sub ShowChecking()
        If _dupJyList.Count = 0 Then
            Return
        End If

        ' The lambda is the only place _dataList gets assigned.
        Using frm As New FrmDuplicateChecking(_dupJyList, Sub(dataList As List(Of DuplicateJy)) _dataList = dataList)
            ': 리스트 받아오기..액션

            frm.ShowDialog()
        End Using
    End Sub
End Class

Public Class DuplicateJy
    Public Property YsCode As String

    Public Property YsMyung As String

    Public Property IsOtherOrders As Boolean

    Public Property OtherJinchal As String

    Public Property OtherJinMyung As String

    Public Property Checked As Boolean
End Class
