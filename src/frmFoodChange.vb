' Edits the four kinds (keys b, l, d, k) of a single besiklist row in a spreadsheet grid and
' writes them back. The constructor loads the row into blBase and fills the grid, then builds the
' combo cell types from the row's date, yuhyung and hanbang. A combo selection keeps its code in
' the cell's Tag and its display text in the Value. On save, GetBlModel compares these with blBase
' to decide which kinds changed. A right-click menu instead cancels one code directly in the
' database and then reloads the grid.
Imports pelnodexModCommon

Public Class frmFoodChange

    ''' <summary>
    ''' Row as loaded from the database; saving and cancelling both compare against it, and only
    ''' DataLoad refreshes it.
    ''' </summary>
    Private blBase As BesikListModel
    Private ReadOnly mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Private ReadOnly yuhyung As String
    Private ReadOnly hanbang As Boolean

    ''' <summary>
    ''' Each key names a grid row, which DataLoad looks up by key, and forms the bl_{k}_ column
    ''' prefix; GetBlModel maps row index i to kinds(i), so grid rows must be in this order.
    ''' </summary>
    Private ReadOnly kinds() As String = {"b", "l", "d", "k"}

    Private ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
        Get
            Return spr.Sheets(0)
        End Get
    End Property

    Sub New(mUsrR As pelnodexVarSetup.clsVarSetup.userRecord, blAuto As Long)
        InitializeComponent()

        '상태정보
        DataLoad(blAuto)

        '유형정보
        yuhyung = clsIt.GetIbwonData(blBase.chart, blBase.ymd, "ch_yuhyung").yuhyung

        hanbang = blBase.yh = "2"

        ' Must run after DataLoad and after yuhyung and hanbang are set, because the combo lists
        ' are built from blBase.ymd and those two fields.
        SetSpreadComboCell()

        '변경자 
        Me.mUsrR = mUsrR
    End Sub

    Private Sub DataLoad(blAuto As Long)
        blBase = BesikListData.GetModel("*", $"AND bl_auto = {blAuto}")

        txtYmd.Text = modCommon.getDate(blBase.ymd, DateTime.MinValue).ToString("yyyy-MM-dd")

        For Each k In kinds
            With Me
                ' Because AndAlso binds tighter than OrElse, a row locks when chk is "1" or when
                ' both gubun and bgubun are empty; for example, chk "0", gubun "A" and bgubun ""
                ' stays editable.
                Dim isLocked = blBase.chk(k) = "1"
                Dim rowIdx = Sv.Rows(k).Index

                Dim setLock = Sub(lock As Boolean)
                                  .Sv.Rows(rowIdx).Locked = lock
                                  ' Rows locked by chk get the BesikComplete colour, and rows
                                  ' locked only for being empty get light gray; unlocked rows get
                                  ' an empty Color, which clears an earlier colour after a reload.
                                  .Sv.Rows(rowIdx).BackColor =
                                      If(lock,
                                          If(isLocked, ClickColor.BesikComplete, Color.LightGray),
                                          New System.Drawing.Color())
                              End Sub

                setLock.Invoke(If(isLocked _
                    OrElse blBase.gubun(k) = "" AndAlso blBase.bgubun(k) = "",
                    True, False))

                .Sv.Cells(rowIdx, .Sv.Columns("식이").Index).Value = blBase.name(k)
                ' Tag holds the code and Value the display name, and GetBlModel compares the Tag,
                ' not the text, for the two combo columns.
                .Sv.Cells(rowIdx, .Sv.Columns("식이").Index).Tag = blBase.gubun(k)
                .Sv.Cells(rowIdx, .Sv.Columns("보호자").Index).Value = blBase.bname(k)
                .Sv.Cells(rowIdx, .Sv.Columns("보호자").Index).Tag = blBase.bgubun(k)
                .Sv.Cells(rowIdx, .Sv.Columns("칼로리").Index).Value = blBase.calory(k)
                .Sv.Cells(rowIdx, .Sv.Columns("메모").Index).Value = blBase.memo(k)

            End With
        Next

    End Sub

    Private Sub frmFoodChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub SetSpreadComboCell()
        Dim colHeaders = {"식이", "보호자"}

        For Each hd In colHeaders
            Dim isJangi = hd = "보호자"
            ' The 보호자 column gets the list built with isJangi True, and the 식이 column gets it with
            ' False.
            Sv.Columns(hd).CellType = clsSpread.GcCombo.GetCellType_Food(
                blBase.ymd, yuhyung, isJangi, hanbang)
        Next
    End Sub

    Private Sub spr_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr.ComboCloseUp
        Dim c = clsSpread.GcComboCellController.GetGcComboBoxEditingControl(e)
        ' The chosen code goes into Tag, which is what GetBlModel and the right-click check read.
        spr.Sheets(0).Cells(e.Row, e.Column).Tag = c.SelectedValue
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        Dim blModel = GetBlModel()

        If Not blModel.hasData Then
            modCommon.Msg("변경된 내용이 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim uSql As New List(Of String)
        Dim etcIdx = 1
        Dim reasonIdx = 5

        For Each k In kinds
            Dim g = blModel.gubun(k)
            Dim bg = blModel.bgubun(k)
            ' A name is written only together with a code, so an empty code also stores an empty
            ' name.
            Dim n = If(g = "", "", blModel.name(k))
            Dim br = If(bg = "", "", blModel.bname(k))

            uSql.Add($"bl_{k}_gubun = '{modCommon.SqlStr(g, 0)}'")
            uSql.Add($"bl_{k}_bgubun = '{modCommon.SqlStr(bg, 0)}'")
            uSql.Add($"bl_{k}_name = '{modCommon.SqlStr(n, 0)}'")
            uSql.Add($"bl_{k}_bname = '{modCommon.SqlStr(br, 0)}'")
            uSql.Add($"bl_{k}_calory = '{modCommon.SqlStr(blModel.calory(k), 0)}'")
            uSql.Add($"bl_{k}_memo = '{modCommon.SqlStr(blModel.memo(k), 0)}'")

            ' Changed flags go to bl_etc1..bl_etc4 and reasons to bl_etc5..bl_etc8 in kinds order;
            ' for example, k = "d" is the third pass, so etcIdx is 3 and reasonIdx is 7.
            uSql.Add($"bl_etc{etcIdx} = '{blModel.changed(k)}'")

            If blModel.changed(k) = "1" Then
                ' The reason is written only for changed kinds and is built from blBase, the state
                ' before this edit; unchanged kinds leave their reason column untouched.
                uSql.Add($"bl_etc{reasonIdx} = '{modCommon.SqlStr(BesikListData.GetPrevChangeText(k, blBase), 0)}'")
            End If

            etcIdx += 1
            reasonIdx += 1
        Next

        Dim uq = $"
UPDATE besiklist SET
  {Join(uSql.ToArray, ",
")}
WHERE bl_auto = {blBase.auto}"

        modCommon.DpExecute(modCommon.DbConnection, uq, Nothing, "cs2002")

        'LOG기록
        CsLog.Save(modCommon.WSREC.DBDir, "besiklist", SaveLogKind.Update,
                   mUsrR.ID, $"AND bl_auto = {blBase.auto}")

        Me.Close()
    End Sub

    Private Function GetBlModel() As BesikListModel

        ' Builds a new model from the grid, trimming each cell and comparing it with blBase; any
        ' difference marks that kind as changed.
        Dim blModel As New BesikListModel
        blModel.Init()
        Dim hasData = False

        For rowIdx = 0 To Sv.RowCount - 1
            Dim k = kinds(rowIdx)

            Dim setChanged = Sub(value As String)
                                 If blModel.changed.ContainsKey(k) Then
                                     blModel.changed(k) = value
                                 Else
                                     blModel.changed.Add(k, value)
                                 End If

                             End Sub

            ' changed is a dictionary that setChanged adds to or overwrites; resetting to "0"
            ' first means a single differing column is enough to mark the row "1".
            setChanged.Invoke("0")

            For colIdx = 0 To Sv.ColumnCount - 1
                Dim buff As String
                Dim tagBuff As String

                buff = Trim(Sv.Cells(rowIdx, colIdx).Value)
                tagBuff = Trim(Sv.Cells(rowIdx, colIdx).Tag)

                Select Case colIdx
                    Case Sv.Columns("식이").Index
                        blModel.gubun(k) = tagBuff
                        blModel.name(k) = buff

                        '환자 원본식이
                        If tagBuff <> blBase.gubun(k) Then
                            setChanged.Invoke("1")
                        End If

                    Case Sv.Columns("보호자").Index
                        blModel.bgubun(k) = tagBuff
                        blModel.bname(k) = buff

                        '환자 원본식이
                        If tagBuff <> blBase.bgubun(k) Then
                            setChanged.Invoke("1")
                        End If

                    ' 칼로리 and 메모 have no code in Tag, so they are compared by their cell text.
                    Case Sv.Columns("칼로리").Index
                        blModel.calory(k) = buff

                        '환자 원본식이
                        If buff <> blBase.calory(k) Then
                            setChanged.Invoke("1")
                        End If

                    Case Sv.Columns("메모").Index
                        blModel.memo(k) = buff

                        '환자 원본식이
                        If buff <> blBase.memo(k) Then
                            setChanged.Invoke("1")
                        End If
                End Select

                ' hasData becomes True once any kind is changed and is never set back to False.
                If blModel.changed(k) = "1" Then hasData = True

            Next

        Next

        blModel.hasData = hasData

        Return blModel
    End Function

    ''' <summary>
    ''' Opens the cancel menu only on a right-click of an unlocked 식이 or 보호자 cell that holds a code.
    ''' </summary>
    Private Sub spr_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr.CellClick

        If e.ColumnHeader OrElse e.Button <> MouseButtons.Right Then Exit Sub

        ' The active cell is set first so that the menu handler can find the clicked cell through
        ' ActiveRowIndex and ActiveColumnIndex.
        Sv.SetActiveCell(e.Row, e.Column)

        '잠겨있는 칸은 진행하지 않음
        If Sv.Rows(e.Row).Locked Then Exit Sub

        '식이, 보호자
        Select Case e.Column
            Case Sv.Columns("식이").Index,
                Sv.Columns("보호자").Index
            Case Else
                Exit Sub
        End Select

        If Trim(Sv.Cells(e.Row, e.Column).Tag) <> "" Then
            ctms.Show(Cursor.Position)
        End If

    End Sub

    Private Sub 식이취소ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 식이취소ToolStripMenuItem.Click
        Dim rIdx = Sv.ActiveRowIndex
        Dim cIdx = Sv.ActiveColumnIndex

        ' The row's Tag supplies the kind key used in the column names.
        Dim k As String = Sv.Rows(rIdx).Tag
        Dim e_isBerjaGubun As Boolean

        Dim dbSet As String = Nothing

        ' The lambda reads e_isBerjaGubun when it is invoked, so the flag is assigned before each
        ' Invoke; hd "b" switches to the bl_{k}_bgubun and bl_{k}_bname columns.
        Dim setDbSet = Sub()
                           Dim chk = "0"
                           Dim hd = If(e_isBerjaGubun, "b", "")

                           If e_isBerjaGubun Then
                               ' chk is "1" when the other code of the same kind is already empty
                               ' in blBase, so this cancel leaves the kind with no code; only then
                               ' is chk reset, the canceller and a 14-digit DATE_FORMAT timestamp
                               ' stored, and calory and memo cleared.
                               If blBase.gubun(k) = "" Then chk = "1"
                           Else
                               If blBase.bgubun(k) = "" Then chk = "1"
                           End If

                           dbSet = $"  
  bl_{k}_{hd}gubun = ''
, bl_{k}_{hd}name = ''
, bl_{k}_cancel = '{chk}' "

                           If chk = "1" Then
                               dbSet &= $"
, bl_{k}_chk = '0'
, bl_{k}_causer = '{modCommon.SqlStr(mUsrR.ID, 0)}' 
, bl_{k}_cadate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, bl_{k}_calory = '' 
, bl_{k}_memo = '' "
                           End If

                       End Sub

        Select Case cIdx
            Case Sv.Columns("식이").Index
                e_isBerjaGubun = False
                setDbSet.Invoke()

            Case Sv.Columns("보호자").Index
                e_isBerjaGubun = True
                setDbSet.Invoke()
            Case Else
                Exit Sub
        End Select

        ' The SET text already exists here, but it is sent only when the user answers Yes.
        If modCommon.Msg($"{If(e_isBerjaGubun, "보호자식이", "식이")}를 취소하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

        Dim uq = $"
UPDATE besiklist SET 
  {dbSet}
WHERE bl_auto = {blBase.auto}"

        modCommon.DpExecute(modCommon.DbConnection, uq, Nothing, "cs2002")
        CsLog.Save(modCommon.WSREC.DBDir, "besiklist", SaveLogKind.Update,
                   mUsrR.ID, $"AND bl_auto = {blBase.auto}")

        ' Reloads blBase and every grid cell from the database, which discards unsaved grid edits
        ' and locks the row if both codes are now empty.
        DataLoad(blBase.auto)

    End Sub
End Class
