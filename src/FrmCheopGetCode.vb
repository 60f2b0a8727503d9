' Form that acts as a view for CheopGetCodeController, showing the user's own codes and another
' user's codes in two spread grids. The controller is handed in through SetController and pushes
' data back with ViewMyData, ViewAnotherUsersData and SetComboboxAnotherUsers. Picking a user in
' the combo asks the controller for that user's rows. Save sends the ticked rows of the other
' user's grid to the controller and, on success, asks it to reload everything.
Imports cspModComSpread.modComSpread
Imports cspModCommon
Imports DevExpressLib.ComboBoxEditL.Extensions

Public Class FrmCheopGetCode

    Implements ICheopGetCode

    Private _cont As CheopGetCodeController
    ''' <summary>
    ''' Stays False until Load runs, so combo changes made while the form is being filled before it
    ''' is shown do not call the controller.
    ''' </summary>
    Private _loadChk As Boolean

    Sub New()

        ' 이 호출은 디자이너에 필수적입니다.
        InitializeComponent()

        SpreadSetCursor(Me)
    End Sub

    Private Sub FrmCheopGetCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _loadChk = True
    End Sub

    Public ReadOnly Property SelectedUserId() As String Implements ICheopGetCode.SelectedUserId
        Get
            Return cmbId.GetValue
        End Get
    End Property

    Private Sub ViewSpread(sv As FarPoint.Win.Spread.SheetView, cds As List(Of HCheopDataModel))

        sv.RowCount = 0
        ' Setting the count to zero first drops the previous rows before the grid is sized for the
        ' new list.
        sv.RowCount = cds.Count

        For i As Integer = 0 To cds.Count - 1
            Dim item As HCheopDataModel = cds(i)
            ' The model is kept in the first column's tag so GetCdsFromSave can return the
            ' original objects instead of rebuilding them from cell text.
            sv.Cells(i, 0).Tag = item
            CellX(sv, i, "코드").Value = item.chcode
            CellX(sv, i, "명칭").Value = item.myung
        Next

    End Sub

    Private Function GetCdsFromSave() As List(Of HCheopDataModel)
        Dim sv As FarPoint.Win.Spread.SheetView = Me.sprAnother.Sheets(0)
        Dim re As New List(Of HCheopDataModel)

        For i As Integer = 0 To sv.RowCount - 1

            ' Only rows whose check column, headed " ", is ticked are collected; an empty cell
            ' converts to False.
            If CBool(CellX(sv, i, " ").Value) Then
                re.Add(CType(sv.Cells(i, 0).Tag, HCheopDataModel))
            End If

        Next

        Return re
    End Function

    Private Sub cmbId_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbId.SelectedIndexChanged

        If Me._loadChk Then
            Me._cont.ViewAnotherUsersData(Me.SelectedUserId)
        End If
    End Sub

    Public Sub ViewMyData(cds As List(Of HCheopDataModel)) Implements ICheopGetCode.ViewMyData

        Me.ViewSpread(sprMy.Sheets(0), cds)

    End Sub

    Public Sub ViewAnotherUsersData(cds As List(Of HCheopDataModel)) Implements ICheopGetCode.ViewAnotherUsersData

        Me.ViewSpread(sprAnother.Sheets(0), cds)

    End Sub

    Private Sub sprAnother_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAnother.CellClick

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Column = 0 Then
            CheckAll_SpreadHeader(sender, e)
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If Me._cont.Save(Me.GetCdsFromSave) Then

            Msg("저장되었습니다.!!", MessageBoxButtons.OK, 1, "")

            Me._cont.LoadAll()

        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub

    Public Sub SetComboboxAnotherUsers(users As IEnumerable(Of (String, String))) Implements ICheopGetCode.SetComboboxAnotherUsers

        ' The previous selection is remembered so rebuilding the list does not lose it.
        Dim oldvalue As String = cmbId.GetValue

        cmbId.Properties.Items.Clear()

        For Each i In users

            ' Each pair is (id, name): the id becomes the item value, and ("u1", "Admin") is shown
            ' as "Admin(u1)".
            cmbId.AddItem(i.Item1, $"{i.Item2}({i.Item1})")

        Next

        cmbId.SetValue(oldvalue)

        ' When nothing was selected before, the first entry is chosen, which raises
        ' SelectedIndexChanged and loads that user's data once the form has loaded.
        If oldvalue = "" AndAlso cmbId.Properties.Items.Count > 0 Then
            cmbId.SelectedIndex = 0
        End If
    End Sub

    Public Sub SetController(controller As CheopGetCodeController) Implements ICheopGetCode.SetController

        Me._cont = controller

    End Sub
End Class
