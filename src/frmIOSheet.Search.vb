Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmIOSheet
    Inherits UserControl

    ''' <summary>Shows the sheet of the day again: today's mode, the day's rows with the 6-day average, and the history.</summary>
    Public Sub mSearch()
        lblUpdate()
        IOSheetLoad(True)
        IOSheetLoad_History("", False)
    End Sub

    ''' <summary>
    ''' Loads the input sheet with the rows of the day being edited (lblDay.Tag), or of the ward record's day, and
    ''' a blank row to enter the next; with Statistics the average of the 6 days before is worked out again.
    ''' </summary>
    Private Sub IOSheetLoad(ByVal Statistics As Boolean)
        If Statistics Then prevStastics()
        Dim Ymd As String = Trim(lblDay.Tag)
        If Ymd = "" Then Ymd = WardRecord.Ymd

        Dim dt As DataTable = My_SELECT(DbConnection, " SELECT * FROM nsiosheet WHERE io_chart = '" & SqlText(WardRecord.Chart) & "' " &
                                        " AND io_ymd = '" & SqlText(Ymd) & "' AND io_dc <> '1' ORDER BY io_shift, io_time, io_auto ", WSREC.DBDir)
        With sprIO.Sheets(0)
            .RowCount = 0
            .RowCount = dt.Rows.Count + 1
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim ioR As nsIORecord = nsIOSheetReadFromRs(dt.Rows(i))
                .Cells(i, 0).Tag = ioR
                .Cells(i, .Columns("일자").Index).Value = Format(Val(ioR.Ymd), "0000-00-00")
                .Cells(i, .Columns("구분").Index).Value = ioR.Shift
                .Cells(i, .Columns("시간").Index).Value = Strings.Left(ioR.ioTime, 2) + ":" + Mid(ioR.ioTime, 3, 2)
                .Cells(i, .Columns("작성자").Index).Value = ioR.Nurse
                .Cells(i, .Columns("종류").Index).Value = ioR.in_Index
                ioSpreadInsert(sprIO.Sheets(0), i, ioR, False)
            Next
        End With
    End Sub

    Private Sub nsIORecordClear(ByRef ioR As nsIORecord)
        ioR = New nsIORecord
        With ioR
            .Ibymd = "" : .Ymd = "" : .Check = "" : .Saup = "" : .Chart = "" : .Yuhyung = "" : .Jinchal = "" : .bsCode = ""
            .Suname = "" : .Nai = "" : .Sex = "" : .Jumin = "" : .Shift = "" : .ioTime = "" : .Nurse = "" : .Batch = ""
            .batchTime = "" : .in_Index = "" : .in_Etc = "" : .in_FluidName = "" : .in_FluidTime = "" : .Dc = ""
            .inDate = "" : .Update = "" : .dcDate = "" : .inUser = "" : .upUser = "" : .dcUser = "" : .inSign = ""
            .upSign = "" : .dcSign = "" : .inCert = "" : .upCert = "" : .dcCert = ""
            .Etc1 = "" : .Etc2 = "" : .Etc3 = "" : .Etc4 = "" : .Etc5 = ""
        End With
    End Sub
End Class
