' Fills the second sheet of the result grid with one patient's test history over a date range,
' pulled from monthly tables. The table list is built first. A distinct query then fixes one grid
' row per test item, and a second, date-descending query adds one column per result date. Each
' value goes where its row matches on both codes and its column matches the date. Values flagged
' abnormal, or judged abnormal from gender and age, are shown in red.
Option Strict Off
Option Explicit On

Imports cspModCommon
Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmJiwonResult
	Inherits DevComponents.DotNetBar.OfficeForm

	''' <summary>
	''' A value of "00" in sLabs, ysCode or subCode means no filter for that field; the date
	''' arguments are compared as yyyyMMdd text.
	''' </summary>
	Private Sub HistoryData(Chart As String, Symd As String, Eymd As String, sLabs As String, ysCode As String, subCode As String)
		Dim RtnDtl As New DataTable
		Dim strSql As String
		Dim strUnion As String = ""
		Dim tmpDate As DateTime
		Dim strTBL As String

		' Monthly tables are named "la" plus yyyyMM. The loop compares fixed-width digit strings,
		' so 20230115 to 20230310 visits la202301, la202302 and la202303, and months without a
		' table are skipped.
		tmpDate = Dtrim(Symd)
        Do While Format(tmpDate, "yyyyMM") <= Mid(Eymd, 1, 6)
            strTBL = "la" & Format(tmpDate, "yyyyMM")
            If TableManagement.Instance.Exists(WSREC.DBDir, strTBL) = True Then
                If strUnion = "" Then
                    strUnion = "SELECT * FROM " & strTBL & ""
                Else
                    strUnion += ControlChars.Lf & "UNION ALL"
                    strUnion += ControlChars.Lf & "SELECT * FROM " & strTBL & ""
                End If
            End If
            tmpDate = tmpDate.AddMonths(1)
        Loop

        With spr_GamsaResult.Sheets(1)
			' Clearing rows and resetting to the four fixed columns drops the date columns a
			' previous call added.
			If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) >= 0 Then .RemoveRows(0, .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1)
			.RowCount = 0
			.ColumnCount = 4
		End With
		' The grid is left empty when no monthly table exists in the range, since there would be
		' nothing to query.
		If strUnion = "" Then Exit Sub

		strSql = ""
		strSql += ControlChars.Lf & "Select DISTINCT la_subcode, la_submyung, la_yscode, la_jungsang"
		strSql += ControlChars.Lf & "FROM ("
		strSql += ControlChars.Lf & strUnion & ""
		strSql += ControlChars.Lf & ") a"
		' The chart number sits at characters 6 to 13 of la_key and the result date at characters
		' 21 to 28. Quotes are doubled so the values stay inside their SQL literals.
		strSql += ControlChars.Lf & "WHERE MID(la_key, 6, 8) = '" & Replace(Chart, "'", "''") & "' "
		strSql += ControlChars.Lf & "  AND MID(la_key, 21, 8) >= '" & Replace(Symd, "'", "''") & "' "
		strSql += ControlChars.Lf & "  AND MID(la_key, 21, 8) <= '" & Replace(Eymd, "'", "''") & "' "
		If Trim(sLabs) <> "00" Then
			strSql += ControlChars.Lf & "  AND la_labs = '" & Replace(sLabs, "'", "''") & "' "
			' The code filters apply only when a lab is chosen and both codes are given; otherwise
			' the whole lab is listed.
			If Trim(ysCode) <> "00" And Trim(subCode) <> "00" Then
				strSql += ControlChars.Lf & "  AND la_yscode = '" & Replace(ysCode, "'", "''") & "' "
				strSql += ControlChars.Lf & "  AND la_subcode = '" & Replace(subCode, "'", "''") & "' "
			End If
		End If
		strSql += ControlChars.Lf & "  AND la_dc <> '1' "

		RtnDtl = My_SELECT(DbConnection, strSql, WSREC.DBDir)
		' Rows hold code, name, normal range and subcode in columns 0 to 3. The second pass finds
		' each row again through columns 0 and 3.
		If RtnDtl.Rows.Count > 0 Then
			With spr_GamsaResult.Sheets(1)
				.RowCount = 0
				.RowCount = RtnDtl.Rows.Count

				For i As Integer = 0 To RtnDtl.Rows.Count - 1
					.Cells(i, 0).Value = RtnDtl.Rows(i).Item("la_yscode")
					.Cells(i, 1).Value = RtnDtl.Rows(i).Item("la_submyung")
					.Cells(i, 2).Value = RtnDtl.Rows(i).Item("la_jungsang")
					.Cells(i, 3).Value = RtnDtl.Rows(i).Item("la_subcode")
				Next
			End With
		End If
		RtnDtl = Nothing

		strSql = ""
		strSql += ControlChars.Lf & "Select MID(la_key, 21, 8) AS laymd, la_yscode, la_subcode, la_submyung, la_values, la_jungsang, la_midcode, la_labs, la_etc5, la_abnormal, la_dup"
		strSql += ControlChars.Lf & "FROM ("
		strSql += ControlChars.Lf & strUnion & ""
		strSql += ControlChars.Lf & ") a"
		strSql += ControlChars.Lf & "WHERE MID(la_key, 6, 8) = '" & Replace(Chart, "'", "''") & "' "
		strSql += ControlChars.Lf & "  AND MID(la_key, 21, 8) >= '" & Replace(Symd, "'", "''") & "' "
		strSql += ControlChars.Lf & "  AND MID(la_key, 21, 8) <= '" & Replace(Eymd, "'", "''") & "' "
		If Trim(sLabs) <> "00" Then
			strSql += ControlChars.Lf & "  AND la_labs = '" & Replace(sLabs, "'", "''") & "' "
			If Trim(ysCode) <> "00" And Trim(subCode) <> "00" Then
				strSql += ControlChars.Lf & "  AND la_yscode = '" & Replace(ysCode, "'", "''") & "' "
				strSql += ControlChars.Lf & "  AND la_subcode = '" & Replace(subCode, "'", "''") & "' "
			End If
		End If
		strSql += ControlChars.Lf & "  AND la_dc <> '1' "
		' Newest dates come first, so date columns run left to right from newest to oldest.
		strSql += ControlChars.Lf & "ORDER BY MID(la_key, 21, 8) DESC"

		RtnDtl = My_SELECT(DbConnection, strSql, WSREC.DBDir)
		If RtnDtl.Rows.Count > 0 Then
			Dim BeforeYMD As String = ""
			Dim ii As Integer = 0

			' A column is added only when the date differs from the previous row's. With dates
			' 20230310, 20230310 and 20230201, columns 4 and 5 are created and both 20230310
			' results land in column 4.
			For i As Integer = 0 To RtnDtl.Rows.Count - 1
				If i = 0 Then
					spr_GamsaResult.Sheets(1).AddColumns(spr_GamsaResult.Sheets(1).ColumnCount, 1)
					spr_GamsaResult.Sheets(1).ColumnHeader.Columns(spr_GamsaResult.Sheets(1).ColumnCount - 1).Width = 90
					spr_GamsaResult.Sheets(1).ColumnHeader.Columns(spr_GamsaResult.Sheets(1).ColumnCount - 1).Label = Dtrim(RtnDtl.Rows(i).Item("laymd"))

					BeforeYMD = RtnDtl.Rows(i).Item("laymd")
				Else
					If BeforeYMD <> RtnDtl.Rows(i).Item("laymd") Then
						spr_GamsaResult.Sheets(1).AddColumns(spr_GamsaResult.Sheets(1).ColumnCount, 1)
						spr_GamsaResult.Sheets(1).ColumnHeader.Columns(spr_GamsaResult.Sheets(1).ColumnCount - 1).Width = 90
						spr_GamsaResult.Sheets(1).ColumnHeader.Columns(spr_GamsaResult.Sheets(1).ColumnCount - 1).Label = Dtrim(RtnDtl.Rows(i).Item("laymd"))

						BeforeYMD = RtnDtl.Rows(i).Item("laymd")
					End If
				End If

				ii = spr_GamsaResult.Sheets(1).ColumnCount - 1
				For j As Integer = 0 To spr_GamsaResult.Sheets(1).RowCount - 1
					' With Option Strict Off, the Object cell values and row items are compared
					' late-bound. A result lands only in the row whose code and subcode both
					' match.
					If spr_GamsaResult.Sheets(1).Cells(j, 0).Value = RtnDtl.Rows(i).Item("la_yscode") And
							 spr_GamsaResult.Sheets(1).Cells(j, 3).Value = RtnDtl.Rows(i).Item("la_subcode") Then
						' Age is taken from today's date and the patient's birthday, keeping the
						' first three characters of the calculated text as a number.
						Dim tmpAge As String = Val(Mid(AgeCalculate(Format(Date.Now, "yyyyMMdd"), Public_Main.JR.birthDay), 1, 3))
						Dim tmpAb As String = RtnDtl.Rows(i).Item("la_abnormal")
						If IsNumeric(RtnDtl.Rows(i).Item("la_values")) Then
							Dim tmpGndr As String = Public_Main.JR.Sex
							Dim tmpAgeNum As String = Val(tmpAge)
							Dim tmpysCode As String = RtnDtl.Rows(i).Item("la_yscode").ToString()
							Dim tmpsubCode As String = RtnDtl.Rows(i).Item("la_subcode").ToString()
							Dim tmpValue As String = RtnDtl.Rows(i).Item("la_values")
							Dim tmpSug As String = ""

							' Only numeric values are re-checked. A True result marks the cell
							' abnormal even when the stored flag is not "1".
							If modDataSeek.abNormalCheck(tmpGndr, tmpAgeNum, tmpysCode, tmpsubCode, tmpValue, tmpSug, tmpAb, RtnDtl.Rows(i).Item("la_etc5")) = True Then
								tmpAb = "1"
							End If
						End If

						spr_GamsaResult.Sheets(1).Cells(j, ii).Value = RtnDtl.Rows(i).Item("la_values")
						If Trim(tmpAb) = "1" Then spr_GamsaResult.Sheets(1).Cells(j, ii).ForeColor = Color.Red
					End If
				Next
			Next
		End If
		RtnDtl = Nothing

		' Merging column 0 groups consecutive rows that share the same code.
		spr_GamsaResult.Sheets(1).SetColumnMerge(0, MergePolicy.Always)
	End Sub
End Class
