' Deletes one day's vital-sign record for the current patient from the nstpr table when the user
' picks the delete menu item on the vitals grid. The menu handler passes RecordDeleteByDay to
' Transaction with the shared connection. RecordDeleteByDay reads the record key from the active
' cell's Tag, checks the delete permission and asks for confirmation. TprDeleteByAuto then makes
' sure the log table exists, writes a delete log entry and removes the row. mSearch reloads the
' grid afterwards.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

#Region "전역변수"
    ''' <summary>
    ''' Holds one vitals record. Auto, itAuto and ibTerm are numeric and every other field is a
    ''' string. Repeated measurements are numbered fields, not arrays: four slots for blood
    ''' pressure, pulse, respiration, temperature, glucose, insulin and tube entries, and three for
    ''' intake, output and meals.
    ''' </summary>
    Structure ntprRecord
        Dim Auto As Double
        Dim itAuto As Double

        Dim ibYmd As String

        Dim Ymd As String
        Dim Check As String
        Dim Gubun As String
        Dim Saup As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim BsCode As String
        Dim SuName As String
        Dim Nai As String
        Dim Sex As String
        Dim Jumin As String
        Dim ibTerm As Integer
        Dim Tel As String
        Dim Juso As String

        Dim bpHigh1 As String
        Dim bpHigh2 As String
        Dim bpHigh3 As String
        Dim bpHigh4 As String
        Dim bpLow1 As String
        Dim bpLow2 As String
        Dim bpLow3 As String
        Dim bpLow4 As String
        Dim Pulse1 As String
        Dim Pulse2 As String
        Dim Pulse3 As String
        Dim Pulse4 As String
        Dim Respire1 As String
        Dim Respire2 As String
        Dim Respire3 As String
        Dim Respire4 As String
        Dim Temperature1 As String
        Dim Temperature2 As String
        Dim Temperature3 As String
        Dim Temperature4 As String

        Dim Vstime1 As String
        Dim Vstime2 As String
        Dim Vstime3 As String
        Dim Vstime4 As String

        Dim Glucosetime1 As String
        Dim Glucosetime2 As String
        Dim Glucosetime3 As String
        Dim Glucosetime4 As String
        Dim Glucose1 As String
        Dim Glucose2 As String
        Dim Glucose3 As String
        Dim Glucose4 As String
        Dim Insulintime1 As String
        Dim Insulintime2 As String
        Dim Insulintime3 As String
        Dim Insulintime4 As String
        Dim Ninsulin1 As String
        Dim Ninsulin2 As String
        Dim Ninsulin3 As String
        Dim Ninsulin4 As String
        Dim Insulin1 As String
        Dim Insulin2 As String
        Dim Insulin3 As String
        Dim Insulin4 As String
        Dim Oral1 As String
        Dim Oral2 As String
        Dim Oral3 As String
        Dim Parenteral1 As String
        Dim Parenteral2 As String
        Dim Parenteral3 As String
        Dim Totalintake1 As String
        Dim Totalintake2 As String
        Dim Totalintake3 As String
        Dim Urine1 As String
        Dim Urine2 As String
        Dim Urine3 As String
        Dim Stool1 As String
        Dim Stool2 As String
        Dim Stool3 As String
        Dim Stooltimes1 As String
        Dim Stooltimes2 As String
        Dim Stooltimes3 As String
        Dim Drainage1 As String
        Dim Drainage2 As String
        Dim Drainage3 As String
        Dim Totaloutput1 As String
        Dim Totaloutput2 As String
        Dim Totaloutput3 As String
        Dim Fluid1 As String
        Dim Fluid2 As String
        Dim Fluid3 As String
        Dim Mixed1 As String
        Dim Mixed2 As String
        Dim Mixed3 As String
        Dim Breakfirst1 As String
        Dim Breakfirst2 As String
        Dim Breakfirst3 As String
        Dim Lunch1 As String
        Dim Lunch2 As String
        Dim Lunch3 As String
        Dim Dinner1 As String
        Dim Dinner2 As String
        Dim Dinner3 As String
        Dim Tube1 As String
        Dim Tube2 As String
        Dim Tube3 As String
        Dim Tubefeeding1 As String
        Dim Tubefeeding2 As String
        Dim Tubefeeding3 As String
        Dim Cprstart As String
        Dim Cprend As String
        Dim Oxygenkeep As String
        Dim Oxygenout As String
        Dim Oxygen As String
        Dim Artificialkeep As String
        Dim Artificialout As String
        Dim ekgstart As String
        Dim ekgend As String
        Dim ekgspo2 As String
        Dim tintubation1 As String
        Dim tintubation2 As String
        Dim tintubation3 As String
        Dim tintubation4 As String
        Dim lintubation1 As String
        Dim lintubation2 As String
        Dim lintubation3 As String
        Dim lintubation4 As String
        Dim cintubation1 As String
        Dim cintubation2 As String
        Dim cintubation3 As String
        Dim cintubation4 As String
        Dim foley1 As String
        Dim foley2 As String
        Dim foley3 As String
        Dim foley4 As String
        Dim oxygen1 As String
        Dim oxygen2 As String
        Dim oxygen3 As String
        Dim erorder1 As String
        Dim erorder2 As String
        Dim erorder3 As String
        Dim erorder4 As String
        Dim nursesign1 As String
        Dim nursesign2 As String
        Dim nursesign3 As String
        Dim username As String
        Dim etc1 As String
        Dim etc2 As String
        Dim etc3 As String
        Dim etc4 As String
        Dim etc5 As String
    End Structure

#End Region
    ''' <summary>
    ''' Removes every nstpr row whose ntpr_auto equals Auto. With no match, the DELETE affects
    ''' nothing.
    ''' </summary>
    Private Sub TprDeleteByAuto(ByVal Auto As Double)
        ' The log table is checked and created first, so the CsLog.Save call below has a table to
        ' write to.
        If TableExist(DbConnection, "", "cs2002log", "nstprlog") = False Then
            TableCreate(DbConnection, "", "cs2002log", "nstprlog")
        End If


        ' Logging runs before the DELETE, while the rows matched by the same ntpr_auto condition
        ' still exist. The kind is D and the current user's ID is recorded.
        Call CsLog.Save(WSREC.DBDir, "nstpr", SaveLogKind.D, Public_Main.mUsrR.ID, $"AND ntpr_auto = {Auto}")

        ' Auto is written straight into the SQL text as a number, so its key value has to match
        ' ntpr_auto exactly.
        Dim SQL As String = $" DELETE FROM nstpr WHERE ntpr_auto = {Auto}"
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    Private Sub 해당날짜기록삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 해당날짜기록삭제ToolStripMenuItem.Click
        ' The delete runs through Transaction on DbConnection, so the log write and the DELETE go
        ' through that helper together rather than as separate calls.
        Transaction(DbConnection, AddressOf RecordDeleteByDay)
    End Sub


    ''' <summary>
    ''' Acts only on the grid's active cell. Each saved day's cell carries its nstpr auto key in
    ''' Tag.
    ''' </summary>
    Private Sub RecordDeleteByDay()
        With VitalSpread.Sheets(0)
            ' Only a positive Tag triggers a delete. Cells with no saved record do nothing and
            ' show no message.
            If CellX(VitalSpread.Sheets(0), .ActiveCell.Row.Index, .ActiveCell.Column.Index).Tag > 0 Then
                Dim nAuto As Double = CellX(VitalSpread.Sheets(0), .ActiveCell.Row.Index, .ActiveCell.Column.Index).Tag
                ' Permission needs aDelete to equal "1" after trimming. Any other value, including
                ' blank, only shows a message naming the user.
                If Trim(Public_Main.mUsrR.aDelete) <> "1" Then
                    Msg($"{Public_Main.mUsrR.Name}님은 `삭제`권한이 없습니다.!!{vbCrLf}{vbCrLf}권한관리자에게 문의하세요.!!")
                Else
                    ' The date in the prompt comes from row 0 of the active column. Hyphens are
                    ' stripped, the text is turned into a number and formatted with the mask
                    ' "0000년 00월 00일", so an eight-digit value fills the year, month and day
                    ' slots. Answering No leaves everything unchanged.
                    If Msg($"{Public_Main.Gan.Suname}님({Public_Main.Gan.Chart})님의 {Format(myVal(Replace(CType(CellX(VitalSpread.Sheets(0), 0, .ActiveCell.Column.Index).Value, String), "-", "")), "0000년 00월 00일")} 임상관찰기록지를 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        TprDeleteByAuto(nAuto)
                        ' The grid is reloaded so the deleted day no longer shows its old values
                        ' or Tag key.
                        Call mSearch()
                    End If
                End If

            End If

        End With
    End Sub

End Class
