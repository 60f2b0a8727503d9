' Shows a patient's nursing treatment records in a two-sheet spreadsheet grid, selected by a tab
' strip. Choosing a tab other than the first shows the second sheet and calls mSearch. mSearch
' reads the patient's progress records in date order and appends a block of eight columns per date
' that has detail rows. Within each block, check and time values for the M, D, E and N shifts go
' into rows matched by section and code. The save and delete commands show a yes/no prompt, and
' printing loads a display class from another assembly at run time.
Imports cspModCommon

Public Class frmHTreatment
    '공통
    Public Public_Main


    Private Sub frmHTreatment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        spr_HTreatment.TabStripInsertTab = False
        Environment_Setting()
    End Sub

    Private Sub stab_SubMenu_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles stab_SubMenu.ItemClick
        If stab_SubMenu.SelectedTabIndex = 0 Then
            spr_HTreatment.ActiveSheetIndex = 0
        Else
            spr_HTreatment.ActiveSheetIndex = 1
            ' mSearch appends columns after whatever the second sheet already holds.
            mSearch()
        End If
    End Sub

    Sub mSearch()


        Dim DtNtp As New DataTable '입원경과
        Dim DtLoop As DataTable
        Dim SqlQuery As String
        Dim i As Integer, j As Integer
        Dim iColumnCount As Integer = 6
        Dim chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType


        ' An empty chart box means no patient is selected, so nothing is queried and the grid is
        ' left as it is.
        If Public_Main.TXT_chart.text = "" Then
            Exit Sub
        End If

        SqlQuery = ""
        SqlQuery += vbLf + "Select ntp_auto, ntp_ymd"
        SqlQuery += vbLf + "from ntp"
        ' Backslashes are doubled and single quotes are doubled before the chart is placed between
        ' quotes in the SQL text.
        SqlQuery &= vbLf + "where ntp_chart = '" & Replace(Replace(CStr(Public_Main.Gan.Chart), "\", "\\"), "'", "''") & "'"
        ' Ordering by date makes the column blocks run left to right from the earliest record to
        ' the latest.
        SqlQuery += vbLf + "ORDER by ntp_ymd"
        DtNtp = modCommon.My_SELECT(modCommon.DbConnection, SqlQuery, modCommon.WSREC.DBDir)

        ' With no progress records, no columns are added.
        If DtNtp.Rows.Count <= 0 Then
            Exit Sub
        End If

        With spr_HTreatment
            For i = 0 To DtNtp.Rows.Count - 1
                '//입원경과 내역
                SqlQuery = ""
                SqlQuery += vbLf + "Select ntps_section, ntps_code"
                ' Grouping by section and code folds the per-shift detail rows into one row. The
                ' CASE gives 0 or an empty string for other shifts, so MAX keeps the shift's own
                ' value, or the largest one if a shift repeats.
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'M' then ntps_check else 0 end) as MCheck"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'M' then ntps_time else '' end) as MTime"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'D' then ntps_check else 0 end) as DCheck"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'D' then ntps_time else '' end) as DTime"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'E' then ntps_check else 0 end) as ECheck"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'E' then ntps_time else ''end) as ETime"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'N' then ntps_check else 0 end) as NCheck"
                SqlQuery += vbLf + "      ,MAX(case when ntps_shift = 'N' then ntps_time else '' end) as NTime"
                SqlQuery += vbLf + "from ntps"
                ' The key is joined in without quotes, as a number.
                SqlQuery &= vbLf + "where ntps_ntpauto = " & DtNtp.Rows(i).Item("ntp_auto") & ""
                SqlQuery += vbLf + "GROUP BY ntps_section, ntps_code"
                DtLoop = modCommon.My_SELECT(modCommon.DbConnection, SqlQuery, modCommon.WSREC.DBDir)

                If DtLoop.Rows.Count <= 0 Then
                    ' A date with no detail rows gets no column block at all.
                    GoTo Next0
                End If

                '//시행체크와 시간 처리
                iColumnCount = spr_HTreatment.Sheets(1).ColumnCount
                ' Each block is placed at the current column count. For example, with 14 columns
                ' the new block takes columns 14 to 21, with checkboxes at 14, 16, 18 and 20 and
                ' times at the odd columns. This count replaces the starting value of 6.
                spr_HTreatment.Sheets(1).ColumnCount += 8 'M,D,E,N 8칸만큼
                spr_HTreatment.Sheets(1).Columns(0 + iColumnCount).CellType = chk
                spr_HTreatment.Sheets(1).Columns(0 + iColumnCount).Width = 19
                spr_HTreatment.Sheets(1).Columns(0 + iColumnCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(0 + iColumnCount).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(2 + iColumnCount).CellType = chk
                spr_HTreatment.Sheets(1).Columns(2 + iColumnCount).Width = 19
                spr_HTreatment.Sheets(1).Columns(2 + iColumnCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(2 + iColumnCount).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(4 + iColumnCount).CellType = chk
                spr_HTreatment.Sheets(1).Columns(4 + iColumnCount).Width = 19
                spr_HTreatment.Sheets(1).Columns(4 + iColumnCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(4 + iColumnCount).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(6 + iColumnCount).CellType = chk
                spr_HTreatment.Sheets(1).Columns(6 + iColumnCount).Width = 19
                spr_HTreatment.Sheets(1).Columns(6 + iColumnCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                spr_HTreatment.Sheets(1).Columns(6 + iColumnCount).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                '//시행체크과 시간 특정행에 값주기
                For j = 0 To DtLoop.Rows.Count - 1
                    Dim k As Integer
                    ' Only rows 2 through RowCount minus 2 are searched, so the first two rows and
                    ' the last row are never filled.
                    For k = 2 To spr_HTreatment.Sheets(1).RowCount - 2
                        ' A detail row lands in every sheet row whose column 4 equals its section
                        ' and whose column 5 equals its code.
                        If spr_HTreatment.Sheets(1).Cells(k, 4).Value = DtLoop.Rows(j)("ntps_section") And spr_HTreatment.Sheets(1).Cells(k, 5).Value = DtLoop.Rows(j)("ntps_code") Then
                            ' M and D checks are reduced to 1 or 0, while E and N values are
                            ' copied as returned.
                            If DtLoop.Rows(j).Item("MCheck") = 1 Then
                                spr_HTreatment.Sheets(1).Cells(k, 0 + iColumnCount).Value = 1
                            Else
                                spr_HTreatment.Sheets(1).Cells(k, 0 + iColumnCount).Value = 0
                            End If
                            spr_HTreatment.Sheets(1).Cells(k, 1 + iColumnCount).Value = DtLoop.Rows(j).Item("MTime")

                            If DtLoop.Rows(j).Item("DCheck") = 1 Then
                                spr_HTreatment.Sheets(1).Cells(k, 2 + iColumnCount).Value = 1
                            Else
                                spr_HTreatment.Sheets(1).Cells(k, 2 + iColumnCount).Value = 0
                            End If
                            spr_HTreatment.Sheets(1).Cells(k, 3 + iColumnCount).Value = DtLoop.Rows(j).Item("DTime")

                            spr_HTreatment.Sheets(1).Cells(k, 4 + iColumnCount).Value = DtLoop.Rows(j).Item("ECheck")
                            spr_HTreatment.Sheets(1).Cells(k, 5 + iColumnCount).Value = DtLoop.Rows(j).Item("ETime")

                            spr_HTreatment.Sheets(1).Cells(k, 6 + iColumnCount).Value = DtLoop.Rows(j).Item("NCheck")
                            spr_HTreatment.Sheets(1).Cells(k, 7 + iColumnCount).Value = DtLoop.Rows(j).Item("NTime")
                        End If
                    Next
                Next
Next0:
                ' The label is the skip target for dates without detail rows, and both paths
                ' release the detail table here.
                DtLoop = Nothing
            Next
        End With
        DtNtp = Nothing
    End Sub

    Sub mCancel()

    End Sub

    Sub mSave()
        modCommon.Msg("한방간호처치를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "")
    End Sub

    Sub mDelete()
        modCommon.Msg("한방간호처치를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "")
    End Sub

    Sub mPrint()
        ' The class is created from cspEMRManagement.dll with chart, Ymd and Ibymd as arguments,
        ' and Ymd is passed to ntpFormDisplay twice.
        modCommon.DllReflection("cspEMRManagement.dll", "clsSprDisp", New String() {Gan.Chart, Gan.Ymd, Gan.Ibymd}).ntpFormDisplay(Gan.Chart, Gan.Ymd, Gan.Ymd, True)
    End Sub


    Sub Environment_Setting() '//기본정보 설정

    End Sub


End Class
