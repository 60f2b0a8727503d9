Imports FarPoint.Win.Spread
Imports cspCalculateStructure
Imports cspModCommon.modCommon

' Delegates and small context records the order sheet's pieces build their row work on.

''' <summary>Column lookup by header tag (e.g. "코드" gives that column's index).</summary>
Public Delegate Function TagStrFunc(Of T, TResult)(tag As T) As TResult
''' <summary>Opens a section of the loaded order list: section key and header name.</summary>
Public Delegate Sub KeyHeaderAction(Of T1, T2)(key As T1, header As T2)
''' <summary>Work done on one row of a sheet.</summary>
Public Delegate Sub TRowAction(Of T)(row As T)
Public Delegate Sub RowUpdateAction(Of T)(row As T)
Public Delegate Sub HCodeAction(Of T)(hCode As T)
''' <summary>A lookup on a table of a database by its auto number.</summary>
Public Delegate Function DatabaseTableAutoFunc(Of T1, T2, T3, TResult)(database As T1, table As T2, auto As T3) As TResult

''' <summary>Finds a column of the sheet by its header tag.</summary>
Public Class SheetColumnTagResolver
    Public Sheet As SheetView
    Public Function GetColumnIndex(tag As String) As Integer
        Return Sheet.Columns(tag).Index
    End Function
End Class

Public Class TagIndexResolver
    Inherits SheetColumnTagResolver
    Public Sub New(Optional other As TagIndexResolver = Nothing)
        If other IsNot Nothing Then Sheet = other.Sheet
    End Sub
End Class

''' <summary>The screen and the sheet the loaded order list is written to.</summary>
Public Class OwnerSheetHolder
    Public Owner As frmPrescriptions
    Public Sheet As SheetView
    Public Sub New(other As OwnerSheetHolder)
        If other IsNot Nothing Then Owner = other.Owner : Sheet = other.Sheet
    End Sub
End Class

''' <summary>The last row written on the sheet (-1 before the first).</summary>
Public Class GridCursor
    Public OwnerSheet As OwnerSheetHolder
    Public ListIndex As Integer
    Public Sub New(other As GridCursor)
        If other IsNot Nothing Then OwnerSheet = other.OwnerSheet : ListIndex = other.ListIndex
    End Sub
End Class

''' <summary>One pass of the order list: the group index of the current section and the count of rows in it.</summary>
Public Class PrescriptionRowState
    Public StateOwner As GridCursor
    Public RowIndex As Integer
    Public Counter As Integer
    Public Sub New(other As PrescriptionRowState)
        If other IsNot Nothing Then StateOwner = other.StateOwner : RowIndex = other.RowIndex : Counter = other.Counter
    End Sub
End Class

''' <summary>Opens a new section (group index + 1, count restarts) with the header it carries.</summary>
Public Class OrderIndexSetter
    Public RowState As PrescriptionRowState
    Public Header As String
    Public Sub New(other As OrderIndexSetter)
        If other IsNot Nothing Then RowState = other.RowState : Header = other.Header
    End Sub
    Public Sub SetOrderIndex(key As String, header As String)
        RowState.RowIndex += 1
        RowState.Counter = 0
        Me.Header = header
    End Sub
End Class

''' <summary>A sorted row of the order list: writes its section's header row above it.</summary>
Public Class HeaderRowState
    Public Outer As PrescriptionRowState
    Public Category As String
    Public Sub New(other As HeaderRowState)
        If other IsNot Nothing Then Outer = other.Outer : Category = other.Category
    End Sub
    Public Sub AddColoredRow(text As String, foreColor As Color, backColor As Color)
        With Outer.StateOwner
            .ListIndex += 1
            WriteHeaderRow(.OwnerSheet.Sheet, .ListIndex, text, foreColor, backColor)
        End With
    End Sub
    ''' <summary>A section's header row: "★…" and its text in bold across the row, on its colours.</summary>
    Friend Shared Sub WriteHeaderRow(sh As SheetView, row As Integer, text As String, foreColor As Color, backColor As Color)
        If sh.RowCount <= row Then sh.RowCount += 100
        sh.Cells(row, 0).Value = "★…" & text
        sh.Cells(row, 0).Font = New Font("돋움", 10, FontStyle.Bold)
        sh.Cells(row, 0, row, sh.ColumnCount - 1).ForeColor = foreColor
        sh.Cells(row, 0, row, sh.ColumnCount - 1).BackColor = backColor
        sh.AddSpanCell(row, 0, 1, sh.ColumnCount - 1)
    End Sub
End Class

''' <summary>The PRN sheet whose rows are deleted.</summary>
Public Class PrnRowDeleteContext
    Public Sheet As SheetView
End Class

Public Class RowActionContext
    Public Sheet As SheetView
    Public Sub New(other As RowActionContext)
        If other IsNot Nothing Then Sheet = other.Sheet
    End Sub
End Class

''' <summary>Sets the 종료일자 of PRN rows to the date entered.</summary>
Public Class EndDateChangeContext
    Public SheetHolder As RowActionContext
    Public EndDateText As String
    Public Sub New(other As EndDateChangeContext)
        If other IsNot Nothing Then SheetHolder = other.SheetHolder : EndDateText = other.EndDateText
    End Sub
    Public Sub SetEndDate(row As Integer)
        With SheetHolder.Sheet
            If row < 0 OrElse row >= .RowCount Then Return
            If Trim(.Cells(row, .Columns("코드").Index).Text) = "" AndAlso Trim(.Cells(row, .Columns("명칭").Index).Text) = "" Then Return
            .Cells(row, .Columns("종료일자").Index).Value = CDate(EndDateText).ToShortDateString
        End With
    End Sub
End Class

''' <summary>Repeats a PRN row's code as a new row of the schedule date.</summary>
Public Class CodeRepeatContext
    Public Owner As frmPrescriptions
    Public Sheet As SheetView
    Public Sub New(other As CodeRepeatContext)
        If other IsNot Nothing Then Owner = other.Owner : Sheet = other.Sheet
    End Sub
    Public Sub DispatchPrnInput(row As Integer)
        If row < 0 OrElse row >= Sheet.RowCount Then Return
        Dim c = Function(tag As String) Sheet.Cells(row, Sheet.Columns(tag).Index)
        Dim code As String = Trim(c("코드").Text)
        If code = "" Then Return
        Owner.PRNInput(Sheet.SheetName, code, -1, Val(Replace(c("일투").Text, ",", "")), CInt(Val(c("D").Text)), CInt(Val(c("총").Text)), Trim(c("용법").Text), Trim(c("참고사항").Text))
    End Sub
End Class

''' <summary>One save of the order lines: the screen and the server time of the save.</summary>
Public Class SaveContext
    Public Owner As frmPrescriptions
    Public DateText As String
    Public Sub New(other As SaveContext)
        If other IsNot Nothing Then Owner = other.Owner : DateText = other.DateText
    End Sub
End Class

''' <summary>The order line being saved.</summary>
Public Class ItemContext
    Public User As SaveContext
    Public Items() As clsCalculateStructure.jyRecord
    Public Index As Integer
    Public Sub New(other As ItemContext)
        If other IsNot Nothing Then User = other.User : Items = other.Items : Index = other.Index
    End Sub
End Class

''' <summary>An outpatient operation-room line is acted at once: Dirty asks for its acting record.</summary>
Public Class ActingContext
    Public List As ItemContext
    Public Dirty As Boolean
    Public Sub New(other As ActingContext)
        If other IsNot Nothing Then List = other.List : Dirty = other.Dirty
    End Sub
    ''' <summary>Stamps the line's acting time with the save's time when it is acted now and has none.</summary>
    Public Sub MarkActing()
        If Not Dirty Then Return
        With List.Items(List.Index)
            If Trim(.ActingTime) = "" Then .ActingTime = getDate(List.User.DateText).ToString("HHmm")
        End With
    End Sub
End Class

Partial Public Class frmPrescriptions
    ''' <summary>Changed-order lookup by code and name for the tip of a row; none is set unless the host hands one on.</summary>
    Public getListOfChangedOrderLists As Func(Of String, Boolean, String, String, List(Of clsCalculateStructure.jyRecord.OrderlistRecord))

    ''' <summary>Reads a row of 진료내역 into the next slot of jys: cnt moves on first (-1 fills slot 0).</summary>
    Private Sub YsRead(ByRef jys() As clsCalculateStructure.jyRecord, ByRef cnt As Integer, row As Integer, ymd As String, hanbang As Boolean)
        cnt += 1
        If jys Is Nothing OrElse UBound(jys) < cnt Then ReDim Preserve jys(cnt)
        jys(cnt) = GetJyByRow(row)
        If Trim(jys(cnt).Ymd) = "" Then jys(cnt).Ymd = ymd
    End Sub

    ''' <summary>Column lookup by header tag on the sheet given.</summary>
    Private Function GetIndexClosure(sheet As SheetView) As Func(Of String, Integer)
        Return Function(tag As String) sheet.Columns(tag).Index
    End Function

    ''' <summary>A header row (text on the sheet's colours) below the last filled row of DC 처방.</summary>
    Private Sub AppendItemRow(text As String, foreColor As Color, backColor As Color)
        Dim sh = PrescriptionSpread.Sheets("DC 처방")
        HeaderRowState.WriteHeaderRow(sh, sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, text, foreColor, backColor)
    End Sub
End Class

''' <summary>What an order save tells the other departments about.</summary>
Public Enum AddOrderMessageKind
    Laboratory
    Radiology
    AddedOrder
End Enum

''' <summary>
''' Tells the lab, radiology or the ward of orders added to a visit. The messaging between workstations is an
''' outside service: the composed message goes to whoever listens on Sending.
''' </summary>
Public Class AddOrderMessageManager
    Public Shared Event Sending(kind As AddOrderMessageKind, jr As clsCalculateStructure.jrRecord, userId As String, title As String, text As String)
    Private ReadOnly _jr As clsCalculateStructure.jrRecord
    Private ReadOnly _userId As String
    Public Sub New(jr As clsCalculateStructure.jrRecord, userId As String)
        _jr = jr : _userId = userId
    End Sub
    Public Sub SendMessage(kind As AddOrderMessageKind, text As String, Optional bsCode As String = "", Optional names As List(Of String) = Nothing)
        If Trim(text) = "" Then Return
        Dim title = $"{Trim(_jr.Suname)}({Trim(_jr.Chart)}) " & Choose(kind + 1, "검사 추가처방", "방사선 추가처방", "추가처방")
        If Trim(bsCode) <> "" Then title &= $" [{Trim(bsCode)}]"
        If names IsNot Nothing AndAlso names.Count > 0 Then title &= " - " & String.Join(", ", names.Distinct())
        RaiseEvent Sending(kind, _jr, _userId, title, text)
    End Sub
End Class

''' <summary>A failed drug-shopping check, logged with the machine it ran on.</summary>
Public Class PdsFailModel
    Public Property Gubun As String
    Public Property EdiCode As String
    Public Property Memo As String
    Public Property Saup As String
    Public Property Chart As String
    Public Property Jinchal As String
    Public Property User As String
    Public Property Computer As String
End Class

''' <summary>Medication (acting) records of orders (md, hmd for 한방): a deleted order's records are marked DC.</summary>
Public Class MdRepository
    Private ReadOnly _table As String
    Public Sub New(hanbang As Boolean)
        _table = If(hanbang, "hmd", "md")
    End Sub
    Public Sub DeleteOne(userId As String, jyAuto As Double, chart As String, ymd As String, ysCode As String)
        modDataSeek.SeekExecute(WSREC.DBDir, $"UPDATE {_table} SET md_dc = '1', md_username = @p0 WHERE md_jyauto = @p1 AND md_chart = @p2 AND md_ymd = @p3 AND md_yscode = @p4 AND md_dc <> '1'",
                                userId, jyAuto, chart, ymd, ysCode)
    End Sub
    Public Sub DeleteOneDay(userId As String, saup As String, chart As String, yuhyung As String, jinchal As String, ymd As String)
        modDataSeek.SeekExecute(WSREC.DBDir, $"UPDATE {_table} SET md_dc = '1', md_username = @p0 WHERE md_saup = @p1 AND md_chart = @p2 AND md_yuhyung = @p3 AND md_jinchal = @p4 AND md_ymd = @p5 AND md_dc <> '1'",
                                userId, saup, chart, yuhyung, jinchal, ymd)
    End Sub
End Class
