Imports FarPoint.Win.Spread
Imports cspModComSpread.modComSpread

Partial Public Class frmDoctorRecords

    ' The head row of the code group last opened in the code tree (sheets 1 and 2).
    Private ccNodeRow As Integer

    ''' <summary>
    ''' Opens the head row of the group after the rows written so far and makes room for the group's codes. Rows left
    ''' over are trimmed once the tree is written.
    ''' </summary>
    Private Sub MarkDeleteNode(group As IGrouping(Of String, CcNode))
        Dim sh = sprHis.ActiveSheet
        ccNodeRow = sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        If sh.RowCount < ccNodeRow + group.Count + 1 Then sh.RowCount = ccNodeRow + group.Count + 1
    End Sub

    ''' <summary>
    ''' Writes the group's head (대/중/소 by level, under the head of parentKey one level up); a group without a code
    ''' is "미등록". The 소 level also writes its codes under the head, each row keeping its CcNode.
    ''' </summary>
    Private Sub SetGroupNode(group As IGrouping(Of String, CcNode), level As Integer, parentKey As String)
        Dim sh = sprHis.ActiveSheet
        Dim col = NodeColumn(sh, level)
        Dim name = If(group.Key = "", "미등록", GroupNameSeek(If(ProgGubun = "A", "03", "04"), group.Key, level) & "[" & group.Key & "]")
        If level > 0 Then sNode_SubCreate(sh, ccNodeRow, NodeColumn(sh, level - 1), parentKey)
        sNode_Create(sh, ccNodeRow, col, group.Key, name, PlusHImage, MinusHImage)
        sh.AddSpanCell(ccNodeRow, col, 1, sh.ColumnCount - col)
        If level < 2 Then Exit Sub

        Dim r = ccNodeRow
        For Each cc In group.OrderBy(Function(c) c.Code)
            r += 1
            sNode_SubCreate(sh, r, col, group.Key)
            sh.Rows(r).Tag = cc
            sh.Cells(r, sh.Columns("코드").Index).Value = cc.Code
            sh.Cells(r, sh.Columns("이름").Index).Value = cc.Name
            sh.Cells(r, sh.Columns("내용").Index).Value = cc.Myung
            sh.Cells(r, 0, r, sh.ColumnCount - 1).Locked = True
        Next
    End Sub

    ''' <summary>Colours the group's head row by its level.</summary>
    Private Sub Select_Node_BackColor(group As IGrouping(Of String, CcNode), level As Integer)
        Dim colors = {Color.FromArgb(210, 225, 245), Color.FromArgb(228, 238, 250), Color.FromArgb(242, 247, 253)}
        sprHis.ActiveSheet.Rows(ccNodeRow).BackColor = colors(Math.Min(level, 2))
    End Sub

    ''' <summary>The column of the tree level (the one tagged 대, 중 or 소; the first column where the sheet has none).</summary>
    Private Shared Function NodeColumn(sh As SheetView, level As Integer) As Integer
        Dim tag = {"대", "중", "소"}(level)
        For c = 0 To sh.ColumnCount - 1
            If CStr(sh.Columns(c).Tag & "") = tag Then Return c
        Next
        Return 0
    End Function

End Class
