' Provides a lookup window for choosing a classification code from one of two database tables,
' picked by the string in codeIndex. The caller sets codeIndex and calls firstSetting, which
' configures the title, filter combos and columns, then fills the spread grid. The top-level
' combo, the middle-level combo (filled only when its list opens) and the search box all narrow
' the query built by sqlMaking and rerun listLoad. Double-clicking a data row stores its code in
' classCode and closes the form, so the caller reads classCode after the window closes.
Imports cspModCommon
Imports cspModCommon.csCombo
Imports cspModCommon.modCommon
Imports ConvenientLib.lib
Imports ConvenientLib.Windows.Forms
Imports cspVarSetup
Imports cspModComRecord
Imports cspModComSpread.modComSpread
Imports MySql.Data.MySqlClient

Public Class frmHerbsCarCodes
    ''' <summary>
    ''' Must be set before firstSetting; the "변증코드" value selects the symptom table with a middle
    ''' level, and any other value selects the other table.
    ''' </summary>
    Friend codeIndex As String
    ''' <summary>
    ''' Stays unset unless the user double-clicks a row with a non-blank code.
    ''' </summary>
    Friend classCode As String
#Region "Private Structure Part"
    ''' <summary>
    ''' One result row as read by listLoad; all four fields come from the column aliases that both
    ''' queries in sqlMaking share.
    ''' </summary>
    Private Structure codeListRecord
        Dim Code As String
        Dim lClass As String
        Dim mClass As String
        Dim Name As String

        Sub Initialize()
            Code = ""
            lClass = ""
            mClass = ""
            Name = ""
        End Sub

        Sub readFromDr(dR As DataRow)
            Initialize()

            ' Concatenating with "" turns a DBNull column into an empty string before Trim.
            Code = Trim(dR("code") & "")
            lClass = Trim(dR("lclass") & "")
            mClass = Trim(dR("mclass") & "")
            Name = Trim(dR("name") & "")
        End Sub
    End Structure
#End Region

#Region "Public Part"
    ''' <summary>
    ''' Always returns True, even when the first load finds no rows.
    ''' </summary>
    Public Function firstSetting() As Boolean
        formSetting(codeIndex)

        listLoad()

        Return True
    End Function

#End Region

#Region "Private Part"

    ''' <summary>
    ''' midYn is True only for the "변증코드" index, so the other index hides the middle-level label,
    ''' combo and grid column together.
    ''' </summary>
    Private Sub formSetting(cIndex As String)
        Dim midYn As Boolean = False

        '콤보박스 셋업
        Select Case Trim(codeIndex)
            Case "변증코드"
                Me.Text = "변증코드 조회"
                Call lClassComboSet(codeIndex)
                midYn = True
            Case Else
                Me.Text = "처방(방제)분류 조회"
                Call lClassComboSet(codeIndex)
        End Select

        lblMClass.Visible = midYn
        cmbMClass.Visible = midYn

        Me.sprList.Sheets(0).Columns("중분류").Visible = midYn
    End Sub

    Private Sub lClassComboSet(cIndex As String)
        Call cmbLClass.Items.Clear()

        Dim sql As String, dt As DataTable

        Dim lClass As String

        Select Case Trim(cIndex)
            Case "변증코드"
                sql = " SELECT hcsc_name AS lclass FROM hcheopsymptomcar
          GROUP BY hcsc_name ASC
          ORDER BY hcsc_name ASC  "
            Case Else
                sql = " SELECT hcc_lname AS lclass FROM hcheopcar
          GROUP BY hcc_lname ASC
          ORDER BY hcc_lname ASC  "
        End Select

        ' The same alias, lclass, is read below whichever table was queried.
        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        ' With no rows the combo is left empty, without even the blank entry.
        If (dt.Rows.Count < 1) Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If

        ' The leading blank entry lets the user pick "no filter" again.
        Call ItemsAdd(Me.cmbLClass, "", "")

        For Each dR As DataRow In dt.Rows
            lClass = Trim(dR("lclass") & "")

            Call ItemsAdd(Me.cmbLClass, lClass, lClass)
        Next

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Lists the middle levels under one top-level value, and only from the symptom table.
    ''' </summary>
    Private Sub mClassComboSet(lClass As String)
        Call cmbMClass.Items.Clear()

        Dim sql As String, dt As DataTable

        Dim mClass As String

        sql = " SELECT hcsc_mname AS mclass FROM hcheopsymptomcar
      WHERE hcsc_name = '" & MySqlHelper.EscapeString(lClass) & "' 
      GROUP BY hcsc_mname ASC
      ORDER BY hcsc_mname ASC  "

        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If (dt.Rows.Count < 1) Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If

        Call ItemsAdd(Me.cmbMClass, "", "")

        For Each dR As DataRow In dt.Rows
            mClass = Trim(dR("mclass") & "")

            Call ItemsAdd(Me.cmbMClass, mClass, mClass)
        Next

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the current filters, returning False when nothing matches, which
    ''' leaves the grid empty.
    ''' </summary>
    Private Function listLoad() As Boolean
        Dim sql As String, dt As DataTable

        Dim lClass As String, mClass As String
        Dim seekName As String
        Dim oclR As codeListRecord

        lClass = SelectedValue(Me.cmbLClass, 0)
        mClass = SelectedValue(Me.cmbMClass, 0)
        seekName = Trim(Me.txtSeek.Text)

        sql = sqlMaking(codeIndex, seekName, lClass, mClass)

        With Me.sprList.Sheets(0)
            ' Old rows are removed before the query, so an empty result also clears the grid.
            If (.RowCount > 0) Then .RemoveRows(0, .RowCount)

            .RowCount = 0
        End With

        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If (dt.Rows.Count < 1) Then
            dt.Dispose()
            dt = Nothing

            Return False
        End If

        ' The row count is set up front; spreadInsert then fills rows in order by finding the last
        ' row that already holds data.
        Me.sprList.Sheets(0).RowCount = dt.Rows.Count

        ' One record is reused; readFromDr resets it per row, and spreadInsert receives a copy
        ' because the structure is passed by value.
        oclR = New codeListRecord

        For Each dR As DataRow In dt.Rows
            oclR.readFromDr(dR)

            Call spreadInsert(oclR)
        Next

        dt.Dispose()
        dt = Nothing

        Return True
    End Function

    Private Sub spreadInsert(oclR As codeListRecord)
        Dim iRow As Integer

        With Me.sprList.Sheets(0)
            ' On an empty sheet the last non-empty row is -1, so the first record goes to row 0,
            ' the next to row 1, and so on.
            iRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            CellX(Me.sprList.Sheets(0), iRow, "코드").Value = oclR.Code
            CellX(Me.sprList.Sheets(0), iRow, "대분류").Value = oclR.lClass
            CellX(Me.sprList.Sheets(0), iRow, "중분류").Value = oclR.mClass
            CellX(Me.sprList.Sheets(0), iRow, "명칭").Value = oclR.Name
        End With
    End Sub

    ''' <summary>
    ''' Builds the list query; "WHERE 1 = 1" lets each non-blank filter be appended with AND without
    ''' tracking whether it is the first.
    ''' </summary>
    Private Function sqlMaking(
                              cIndex As String,
                              Optional seekName As String = "",
                              Optional lClass As String = "",
                              Optional mClass As String = "") As String

        Dim sql As String

        Select Case Trim(codeIndex)
            Case "변증코드"
                sql = " SELECT hcsc_code AS code, hcsc_name AS lclass, hcsc_mname AS mclass, hcsc_sname AS name FROM hcheopsymptomcar
          WHERE 1 = 1 "

                If (Trim(lClass) <> "") Then
                    sql = sql & vbLf & " AND hcsc_name = '" & MySqlHelper.EscapeString(lClass) & "' "
                End If

                If (Trim(mClass) <> "") Then
                    sql = sql & vbLf & " AND hcsc_mname = '" & MySqlHelper.EscapeString(mClass) & "' "
                End If

                ' A search term changes the sort to name order; for example top level "A" with
                ' term "x" yields AND hcsc_name = 'A' AND hcsc_sname LIKE '%x%' ORDER BY
                ' hcsc_sname ASC.
                If (Trim(seekName) <> "") Then
                    sql = sql & vbLf & " AND hcsc_sname LIKE '%" & MySqlHelper.EscapeString(seekName) & "%' "
                    sql = sql & vbLf & " ORDER BY hcsc_sname ASC "
                Else
                    sql = sql & vbLf & " ORDER BY hcsc_name ASC, hcsc_mname ASC, hcsc_code ASC "
                End If
            Case Else
                ' This table has no middle level, so a constant empty mclass keeps the column set
                ' identical for readFromDr; the mClass argument is not used here.
                sql = " SELECT hcc_code AS code, hcc_lname AS lclass, '' AS mclass, hcc_mname AS name FROM hcheopcar
          WHERE 1 = 1 "

                If (Trim(lClass) <> "") Then
                    sql = sql & vbLf & " AND hcc_lname = '" & MySqlHelper.EscapeString(lClass) & "' "
                End If

                If (Trim(seekName) <> "") Then
                    sql = sql & vbLf & " AND hcc_mname LIKE '%" & MySqlHelper.EscapeString(seekName) & "%' "
                    sql = sql & vbLf & " ORDER BY hcc_mname ASC "
                Else
                    sql = sql & vbLf & " ORDER BY hcc_lname ASC, hcc_code ASC "
                End If
        End Select

        sqlMaking = sql
    End Function
#End Region

#Region "Form Event Part"
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmHerbsCarCodes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub cmdSeek_Click(sender As Object, e As EventArgs) Handles cmdSeek.Click
        Call listLoad()
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the button.
    ''' </summary>
    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Call listLoad()
        End Select
    End Sub

    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        ' Double-clicks on the column header select nothing.
        If (e.ColumnHeader = True) Then Exit Sub

        Dim sCode As String = ""

        sCode = Trim(CellX(Me.sprList.Sheets(0), e.Row, "코드").Value)

        If (Trim(sCode) = "") Then
            Exit Sub
        End If

        ' The chosen code is handed back through classCode before the form closes.
        classCode = sCode

        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Handles both combos; each selection change reloads the grid with the current filters.
    ''' </summary>
    Private Sub cmbLClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLClass.SelectedIndexChanged, cmbMClass.SelectedIndexChanged
        ' A new top-level choice clears the middle-level text, since a middle value belongs to one
        ' top-level value.
        If (sender Is Me.cmbLClass) Then Me.cmbMClass.Text = ""

        listLoad()
    End Sub

    ''' <summary>
    ''' The middle list is rebuilt each time it opens, so it always matches the current top-level
    ''' selection.
    ''' </summary>
    Private Sub cmbMClass_DropDown(sender As Object, e As EventArgs) Handles cmbMClass.DropDown
        Dim sCode As String

        sCode = SelectedValue(Me.cmbLClass, 0)

        ' With no top-level value the previous middle-level items stay as they were.
        If (Trim(sCode) = "") Then
            Exit Sub
        End If

        Call mClassComboSet(sCode)
    End Sub
End Class
