' Appends diagnosis codes to the grid on sheet 0 of SkSpread and reads rows back out of it. The
' append methods (HistoryRecord, CodeRecord via OrderInsert_Sk, McRecord) find the first row after
' the last data row, add 100 rows when the sheet is full, and hand the code to LookupSkCode to
' fill that row. The read side returns the first row's code and name, scans sheet 1 for a number,
' or turns one row into a jsRecord. GetJsRecord and NewGetJsRecord read the same columns; only the
' new one also fills jsAuto.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    Public Sub LastFocus()
        With SkSpread.Sheets(0)
            ' Adding 1 gives the first empty row: with data in rows 0 to 9, LastRow is 10, the
            ' viewport starts at row 7 and the cursor lands on row 10, column 0.
            Dim LastRow As Integer = .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) + 1
            SkSpread.SetViewportTopRow(0, LastRow - 3)
            .SetActiveCell(LastRow, 0)
        End With
    End Sub


    Public Sub HistoryRecord(ddR As cspCalculateStructure.clsCalculateStructure.ddRecord)
        With SkSpread.Sheets(0)
            ' Only history entries of kind "C" are copied; other kinds are ignored, and nothing is
            ' added when the program is "병동등록".
            If ddR.Gubun = "C" Then
                If Public_Main.PGName = "병동등록" Then Exit Sub
                Dim Row As Integer = .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) + 1
                ' The grid grows in blocks of 100: with RowCount 50 and data through row 49, Row
                ' is 50 and RowCount becomes 150.
                If .RowCount <= Row Then .RowCount += 100
                LookupSkCode(ddR.Code, Row, False, False, True, ddR.Myung, "", ddR.Chamgo)
            End If
        End With
    End Sub
    Public Sub CodeRecord(var As cspModCommon.CallVariableModel)
        If Public_Main.PGName = "병동등록" Then Exit Sub
        ' Setup84 = "Y" selects the English name for the new row; any other value keeps the
        ' regular name.
        OrderInsert_Sk(var.code, If(modCommon.WSREC.Setup84 = "Y", var.engMyung, var.myung))
    End Sub
    ''' <summary>
    ''' Unlike the other append paths, this one has no "병동등록" check, so CodeRecord's check is the
    ''' only guard on that route.
    ''' </summary>
    Public Sub OrderInsert_Sk(ByVal Code As String, ByVal Myung As String)
        With SkSpread.Sheets(0)
            Dim Row As Integer = .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) + 1
            If .RowCount <= Row Then .RowCount += 100
            LookupSkCode(Code, Row, False, False, True, Myung, "")
        End With
    End Sub
    Public Sub McRecord(var As cspModCommon.CallVariableModel)
        If Public_Main.PGName = "병동등록" Then Exit Sub
        With SkSpread.Sheets(0)
            Dim Row As Integer = .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) + 1
            If .RowCount <= Row Then .RowCount += 100
            ' Passes no name and False where the other append paths pass True, so LookupSkCode
            ' fills the row without a supplied name.
            LookupSkCode(var.code, Row, False, False, False, "", "")
        End With
    End Sub

    ''' <summary>
    ''' Returns 0 when Setup7 is not numeric or when no row in the column holds a number.
    ''' </summary>
    Function WgFind(Setup7 As String) As Double
        If IsNumeric(Setup7) = False Then
            WgFind = 0
            Exit Function
        End If
        Dim Value As Double = 0
        ' Setup7 is shifted by one column: "3" reads column 4 of sheet 1.
        Dim Col As Integer = CInt(Setup7) + 1
        With SkSpread.Sheets(1)
            Dim LRow As Integer = .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data)
            ' Scans top to bottom and keeps only the first numeric cell, so later numbers in the
            ' column are ignored.
            For Row As Integer = 0 To LRow
                If IsNumeric(.Cells(Row, Col).Value) Then
                    Value = .Cells(Row, Col).Value
                    Exit For
                End If
            Next
        End With
        WgFind = Value
    End Function
    Sub FirstLineValue(ByRef Skcode As String, Optional ByRef SkMyung As String = "")
        With SkSpread.Sheets(0)
            ' -1 means sheet 0 holds no data; both ByRef outputs are cleared so callers never keep
            ' stale values.
            If .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) = -1 Then
                Skcode = ""
                SkMyung = ""
                Exit Sub
            End If
            ' Reads row 0 only, finding the columns by name through ColNumResolve.
            Skcode = Trim(.Cells(0, ColNumResolve("코드")).Value)
            SkMyung = Trim(.Cells(0, ColNumResolve("명칭")).Value)
        End With
    End Sub
    ''' <summary>
    ''' Shared, so it works on whatever SheetView it is given rather than this control's grid.
    ''' </summary>
    Public Shared Sub KcSave(SheetView As FarPoint.Win.Spread.SheetView, Chart As String, Yuhyung As String, UserID As String)
        With New KcData.SpreadSave(SheetView)
            If .DataChange Then
                ' The DataChanged check runs before Save, so a chart reported as changed is not
                ' written and the user only gets the message.
                If .DataChanged(Chart) Then
                    Msg("기초검사가 다른 자리에서 수정되어 저장되지 않았습니다.!!")
                    Exit Sub
                End If
                .Save(Chart, Yuhyung, UserID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a jsRecord from one grid row through CellX lookups; returns Nothing for a row with a
    ''' blank code, so callers must skip those rows.
    ''' </summary>
    Private Function NewGetJsRecord(ByVal row As Integer, jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ByRef jrAuto As Integer) As cspCalculateStructure.clsCalculateStructure.jsRecord
        With SkSpread.Sheets(0)
            Dim js As New cspCalculateStructure.clsCalculateStructure.jsRecord
            Dim skCode As String = Trim(.Cells(row, .Columns("코드").Index).Value)
            If skCode = "" Then Return Nothing
            ' Dots are stripped from the code: "J00.1" is stored as "J001".
            js.skCode = Replace(skCode, ".", "")
            js.Etc4 = GetStr(Trim(CellX(SkSpread.Sheets(0), row, "명칭").Value), 0)
            js.Etc5 = GetStr(Trim(CellX(SkSpread.Sheets(0), row, "명칭2").Value), 0)
            js.Etc6 = Trim(CellX(SkSpread.Sheets(0), row, "재입원").Value)
            js.Part = Strings.Left(CellX(SkSpread.Sheets(0), row, "P").Value, 1)
            js.Kwamok = Strings.Left(CellX(SkSpread.Sheets(0), row, "과").Value, 2)
            js.Symd = Replace(CellX(SkSpread.Sheets(0), row, "개시일자").Text, "-", "")
            js.inDate = Trim(CellX(SkSpread.Sheets(0), row, "개시일자").Tag)
            js.Result = Strings.Left(CellX(SkSpread.Sheets(0), row, "결").Value, 1)
            js.Sanghae = Strings.Left(CellX(SkSpread.Sheets(0), row, "상").Value, 1)
            js.SpecialCode = Strings.Left(CellX(SkSpread.Sheets(0), row, "특정기호").Value, 4)
            js.Js1 = Strings.Left(CellX(SkSpread.Sheets(0), row, "주").Value, 1)
            ' Only "1", "3" and "9" are kept; a blank or any other value becomes "2".
            Select Case js.Js1
                Case "1", "3", "9"    '1.주 상병, 3.부 상병, 9. BCG
                Case Else
                    js.Js1 = "2"                    '2.임상적 판단 - 의사의 임상적 판단(의사 진단)(기본)
            End Select
            ' Js2 is filled only when Weibgu is "1" and Yuhyung is "04"; otherwise it is left
            ' empty.
            If Trim(jr.Weibgu) = "1" And Trim(jr.Yuhyung) = "04" Then                '건강보험이고 입력경로 외래일때
                '2013.7.1부터 질병코드별DRG Code 입력
                js.Js2 = UCase(Strings.Left(CellX(SkSpread.Sheets(0), row, "DRG").Value, 1))         'N  Non/Y Y     (입력)         
                ' The first letter is upper-cased first, so "n" is kept as "N"; anything other
                ' than N, U or W, including blank, becomes "Y".
                Select Case js.Js2
                    Case "N", "U", "W"
                    Case Else
                        js.Js2 = "Y"
                End Select
            Else
                js.Js2 = ""
            End If

            ' Val turns the cell into a number formatted to two digits: "7" gives "07", and blank
            ' or text gives "00".
            js.Jinchal = Format(Val(CellX(SkSpread.Sheets(0), row, "진").Value), "00")

            ' "00" means no usable value in the row, so the value from jr is used instead.
            If js.Jinchal = "00" Then js.Jinchal = jr.Jinchal


            js.Js3 = Strings.Left(CellX(SkSpread.Sheets(0), row, "면허종류").Value, 1)
            js.Js4 = Trim(CellX(SkSpread.Sheets(0), row, "면허번호").Value)

            ' jrAuto is reset before the check so a non-numeric cell returns 0 rather than the
            ' caller's earlier value; "12" becomes 12 through CDec then CInt.
            jrAuto = 0
            If IsNumeric(CellX(SkSpread.Sheets(0), row, "jrAuto").Value) Then jrAuto = CInt(CDec(CellX(SkSpread.Sheets(0), row, "jrAuto").Value))

            js.Js8 = Trim(CellX(SkSpread.Sheets(0), row, "감염병구분").Value)
            js.Js9 = Trim(CellX(SkSpread.Sheets(0), row, "감염병코드").Value)
            js.Js10 = Trim(CellX(SkSpread.Sheets(0), row, "감염병이름").Value)
            ' Concatenating "" keeps an empty cell from failing the Trim; Val then yields 0.
            js.jsAuto = Val(Trim(CellX(SkSpread.Sheets(0), row, "jsauto").Value & ""))
            ' Symd comes from the cell text with dashes removed and is compared as a string, so
            ' the test is only correct for fixed-width digit dates; JinchalCheck2 runs only when
            ' the date passes and no license number was entered.
            If Trim(js.Symd) >= "20130701" And Trim(js.Js4) = "" Then
                JinchalCheck2(js.Jinchal, js.Symd, js.Js3, js.Js4)   '2013.07.01. 준비
            End If
            ' A blank name is looked up from the code, the start date and Public_Main.Hanbang.
            If Trim(js.Etc4) = "" Then
                js.Etc4 = skMyungSeek(js.skCode, js.Symd, Public_Main.Hanbang)
            End If
            Return js
        End With
    End Function

    ''' <summary>
    ''' Same result as NewGetJsRecord except that columns are reached through .Columns(name).Index
    ''' and jsAuto is never set, so it stays at its default.
    ''' </summary>
    Private Function GetJsRecord(ByVal row As Integer, jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ByRef jrAuto As Integer) As cspCalculateStructure.clsCalculateStructure.jsRecord
        With SkSpread.Sheets(0)
            Dim js As New cspCalculateStructure.clsCalculateStructure.jsRecord
            Dim skCode As String = Trim(.Cells(row, .Columns("코드").Index).Value)
            If skCode = "" Then Return Nothing
            js.skCode = Replace(skCode, ".", "")
            js.Etc4 = GetStr(Trim(.Cells(row, .Columns("명칭").Index).Value), 0)
            js.Etc5 = GetStr(Trim(.Cells(row, .Columns("명칭2").Index).Value), 0)
            js.Etc6 = Trim(CellX(SkSpread.Sheets(0), row, "재입원").Value)

            js.Part = Strings.Left(.Cells(row, .Columns("P").Index).Value, 1)
            js.Kwamok = Strings.Left(.Cells(row, .Columns("과").Index).Value, 2)
            js.Symd = Replace(.Cells(row, .Columns("개시일자").Index).Text, "-", "")
            js.inDate = Trim(.Cells(row, .Columns("개시일자").Index).Tag)
            js.Result = Strings.Left(.Cells(row, .Columns("결").Index).Value, 1)
            js.Sanghae = Strings.Left(.Cells(row, .Columns("상").Index).Value, 1)
            js.SpecialCode = Strings.Left(.Cells(row, .Columns("특정기호").Index).Value, 4)
            js.Js1 = Strings.Left(.Cells(row, .Columns("주").Index).Value, 1)
            Select Case js.Js1
                Case "1", "3", "9"    '1.주 상병, 3.부 상병, 9. BCG
                Case Else
                    js.Js1 = "2"                    '2.임상적 판단 - 의사의 임상적 판단(의사 진단)(기본)
            End Select
            ' Same Js2 rule as NewGetJsRecord: only Weibgu "1" with Yuhyung "04" gets a value.
            If Trim(jr.Weibgu) = "1" And Trim(jr.Yuhyung) = "04" Then                '건강보험이고 입력경로 외래일때
                '2013.7.1부터 질병코드별DRG Code 입력
                js.Js2 = UCase(Strings.Left(.Cells(row, .Columns("DRG").Index).Value, 1))   'N Non/Y Y     (입력)         
                Select Case js.Js2
                    Case "N", "U", "W"
                    Case Else
                        js.Js2 = "Y"
                End Select
            Else
                js.Js2 = ""
            End If


            js.Jinchal = Format(Val(.Cells(row, .Columns("진").Index).Value), "00")

            ' A zero or blank "진" column falls back to jr.Jinchal, as in NewGetJsRecord.
            If js.Jinchal = "00" Then js.Jinchal = jr.Jinchal


            js.Js3 = Strings.Left(.Cells(row, .Columns("면허종류").Index).Value, 1)
            js.Js4 = Trim(.Cells(row, .Columns("면허번호").Index).Value)

            jrAuto = 0
            ' Non-numeric or empty cells leave jrAuto at 0.
            If IsNumeric(.Cells(row, .Columns("jrAuto").Index).Value) Then jrAuto = CInt(CDec(.Cells(row, .Columns("jrAuto").Index).Value))

            js.Js8 = Trim(.Cells(row, .Columns("감염병구분").Index).Value)
            js.Js9 = Trim(.Cells(row, .Columns("감염병코드").Index).Value)
            js.Js10 = Trim(.Cells(row, .Columns("감염병이름").Index).Value)
            ' JinchalCheck2 is called only when the start date passes the cutoff and the license
            ' number column is blank.
            If Trim(js.Symd) >= "20130701" And Trim(js.Js4) = "" Then
                JinchalCheck2(js.Jinchal, js.Symd, js.Js3, js.Js4)   '2013.07.01. 준비
            End If
            If Trim(js.Etc4) = "" Then
                js.Etc4 = skMyungSeek(js.skCode, js.Symd, Public_Main.Hanbang)
            End If
            Return js
        End With
    End Function
End Class
