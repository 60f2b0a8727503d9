' Computes the next kb_gyobu number for a date, finds a spread sheet's index by name, and resets
' the prescription form. mCancel stops the order timer, clears the spread and then the data, and
' re-checks optPAll with FormLoadChk held False until the change is done.
Imports System.Drawing.Printing
Imports ComPublic.clsTypes
Imports ComPublic.ComFunc
Imports FarPoint.CalcEngine
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon
Imports ComPlugInSet

Imports ComPublic.clsFrmByEntry
Imports FarPoint.Win.Spread
Imports GrapeCity.Win.PluginInputMan

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    Public Function MaxGyobuQuery(ByVal Ymd As String) As Int32
        Dim iRowCnt As Int32, sYmdTable As String
        Dim SqlErr As Boolean, SQL As String
        Dim Dt As DataTable
        MaxGyobuQuery = 0
        sYmdTable = KBTABLE & Strings.Left(Ymd, 6)
        ' An empty or non-numeric Ymd returns 1 without any query. The table name is already built
        ' from its first six characters.
        If Not System.Text.RegularExpressions.Regex.IsMatch(Ymd & "", "^[0-9]+$") Then
            Return 1
        End If
        Try
            ' IFNULL turns "no matching rows" into 0, so the first entry for a date gets 1, and a
            ' stored maximum of 4 gives 5.
            SQL = " SELECT IFNULL(MAX(kb_gyobu), 0) FROM " & sYmdTable & " "
            SQL = SQL & " WHERE kb_ymd = '" & Ymd & "'  "
            Dt = My_SELECT(DbConnection, SQL, DBNAME & CurrentRecord.Saup)
            If Dt.Rows.Count = 0 Then
                MaxGyobuQuery = 1
            Else
                MaxGyobuQuery = Dt.Rows(0)(0) + 1
            End If
        Catch ex As Exception
            ' Any query failure is passed on to the caller.
            Throw
        End Try
        Dt = Nothing
    End Function

    Private Function GetSheetIndex(ByVal SheetName As String) As Integer

        Dim i As Integer
        ' Returns the index of the first sheet whose name matches.
        For i = 0 To PrescriptionSpread.Sheets.Count - 1
            If PrescriptionSpread.Sheets(i).SheetName = SheetName Then
                Return i
            End If
        Next

        Return -1 '시트 이름이 없을 경우 
    End Function
    Public Sub mCancel(Optional Gubun As Int32 = 0)
        OrderTimerStop()
        SpreadClear()
        DataClear()
        FormLoadChk = False
        Me.optPAll.Checked = True
        FormLoadChk = True
    End Sub


    Public Sub DataClear()
        ' Each record is set back to its default and then has Initialize called. ReDim leaves
        ' _jyRecords with a single empty element.
        NoteData = Nothing
        NoteData.Initialize()

        OrderData = Nothing
        OrderData.Initialize()

        _itemRecord = Nothing
        _itemRecord.Initialize()

        KBYS = Nothing
        KBYS.Initialize()

        ReDim _jyRecords(0)
        JINSU = False
        EmrInsuranceCode = 0
        _currentUser = Nothing
    End Sub
End Class
