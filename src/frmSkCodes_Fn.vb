' Checks the grid of codes on this control before it is accepted, and turns each filled row into a
' jsRecord entry. SkExists runs first: when the grid is empty it applies the rules set by
' WSREC.Setup34, and then it calls skSpreadToType, which fills the caller's array. DRGSkAdd
' appends codes to the grid through LookupSkCode. TryGetOtherMyung fills in a missing second name
' through SkData.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports FarPoint.Win.Spread

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    '******************************************************************************************************************************************
    '수가 체크(Common.vb에 있는 내용을 전용으로 변경)
    '******************************************************************************************************************************************
    Public Function SkExists(ByVal Ymd As String, ByVal Yuhyung As String, ByVal Weibgu As String, ByRef Js() As jsRecord) As Boolean
        ' GetLastNonEmptyRow returns -1 only when no row holds data, so the prompts below apply
        ' only to an empty grid.
        If SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) = -1 Then
            ' The dates are compared as strings, so this works only for yyyyMMdd text; "20070701"
            ' is later than "20061231" as text and as a date.
            If Trim(Ymd) >= "20070701" And Trim(Yuhyung) = "05" And Trim(Weibgu) = "2" Then
                ' When the third character of Setup34 is Y, an empty grid always blocks the save.
                ' Otherwise the user is asked and may go on.
                If UCase(Mid(WSREC.Setup34, 3, 1)) = "Y" Then
                    Msg("2007년 7월 1일부터 의료급여 외래 환자는 반드시 상병을 입력해야합니다.!!", MessageBoxButtons.OK, 1, "")
                    SkSpread.Focus()
                    LastFocus()
                    Return False
                Else
                    ' Answering Yes falls through to the row conversion below, which on an empty
                    ' grid just returns True.
                    If Msg("2007년 7월 1일부터 의료급여 외래 환자는 반드시 상병을 입력해야합니다.!!" & vbCrLf & "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return False
                End If
            Else
                ' For every other case, the first character of Setup34 decides whether the user is
                ' asked at all.
                If UCase(Microsoft.VisualBasic.Left(WSREC.Setup34, 1)) = "Y" Then
                    If Msg("상병내역이 없습니다." & vbCrLf & "계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                        Return False
                    End If
                End If
            End If
        End If
        If skSpreadToType(Js) = False Then
            Return False
        End If
        Return True
    End Function

    '******************************************************************************************************************************************
    '* SKAdd
    '******************************************************************************************************************************************
    Public Sub DRGSkAdd(ByRef skCodes() As String)
        Dim ix As Integer

        ' The loop starts at 1, so skCodes(0) is never read and the array is treated as 1-based.
        For ix = 1 To UBound(skCodes)
            With SkSpread.Sheets(0)
                ' The target row is recomputed on each pass, so each code lands just below the
                ' last filled row, in array order.
                LookupSkCode(skCodes(ix), .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, False, False, True, "", "")
            End With
        Next
    End Sub

    '******************************************************************************************************************************************
    '수가 체크(Common.vb에 있는 내용을 전용으로 변경)
    '******************************************************************************************************************************************
    '스프레드의 값을을 클래스에 저장후 체크(체크후 클래스에 값 클리어 해준다)
    Public Function skSpreadToType(ByRef Js() As jsRecord) As Boolean
        ' Under this program name, Js is returned untouched, whatever it held before.
        If Public_Main.PGNAME = "처방일괄입력" Then Return True

        Dim cnt As Integer = 0
        '********************************************************
        Dim ix As Integer

        ' Js(0) stays empty, and entries fill from index 1, so UBound(Js) equals the number of
        ' rows read.
        Js = New jsRecord(0) {}
        ' This reads the grid of the form held by Public_Main, not the SkSpread of this instance.
        With CType(Public_Main.frmSkcodes.SkSpread.Sheets(0), SheetView)
            For ix = 0 To .RowCount - 1
                ' Rows with a blank code are skipped, and they do not use up an index.
                If Trim(.Cells(ix, .Columns("코드").Index).Value) <> "" Then
                    cnt += 1
                    ReDim Preserve Js(cnt)

                    Js(cnt).skCode = Trim(.Cells(ix, .Columns("코드").Index).Value)
                    Js(cnt).skMyung = Trim(.Cells(ix, .Columns("명칭").Index).Value)
                    Js(cnt).Etc5 = Trim(.Cells(ix, .Columns("명칭2").Index).Value)
                    Js(cnt).Part = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("P").Index).Value, 1)
                    Js(cnt).Kwamok = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("과").Index).Value, 2)
                    ' Hyphens are removed from the shown text, so "2024-03-15" becomes "20240315",
                    ' and Format turns it back into "2024-03-15" for IsDate.
                    Js(cnt).Symd = Trim(Replace(.Cells(ix, .Columns("개시일자").Index).Text, "-", ""))
                    If IsDate(Format(Val(Js(cnt).Symd), "0000-00-00")) = False Then
                        ' The message gives the 1-based grid row. Js keeps the entries already
                        ' read when this returns False.
                        Msg(ix + 1 & "번째 줄 상병의 개시일자가 잘못되었습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
                        Return False
                    End If
                    Js(cnt).Result = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("결").Index).Value, 1)
                    Js(cnt).Sanghae = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("상").Index).Value, 1)
                    Js(cnt).SpecialCode = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("특정기호").Index).Value, 4)
                    Js(cnt).Js1 = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("주").Index).Value, 1)
                    Js(cnt).Js2 = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("DRG").Index).Value, 2)
                    Js(cnt).Jinchal = Microsoft.VisualBasic.Left(.Cells(ix, .Columns("진").Index).Value, 2)
                    Js(cnt).Rein = Trim(.Cells(ix, .Columns("재입원").Index).Value)
                    Try
                        ' A blank value or "0" gives Val 0, so the value is taken from
                        ' Public_Main.JR. Any exception here is swallowed, and the cell value is
                        ' kept.
                        If Val(Js(cnt).Jinchal) = 0 Then
                            Js(cnt).Jinchal = Public_Main.JR.Jinchal
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Next
        End With
        Return True
        '***********************************************
    End Function
    Private Function TryGetOtherMyung(skCode As String, myung As String, ymd As String, ByRef otherMyung As String) As Boolean
        ' A name that is already present is kept, and True is returned without a lookup.
        If (String.IsNullOrWhiteSpace(otherMyung)) Then
            otherMyung = SkData.ConvertKorEngMyung(New ConvertKorEngMyungDto With {
                .Code = skCode,
                .Ymd = ymd,
                .Myung = myung,
                .Hanbang = Public_Main?.Hanbang
            })

            ' otherMyung has already been overwritten by the lookup, even when this returns False.
            Return Not String.IsNullOrWhiteSpace(otherMyung)

        Else

            Return True

        End If
    End Function

End Class
