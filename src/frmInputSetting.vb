''' <summary>
''' Lets the user edit the column header texts and widths of a spread grid and save them. An
''' inputViewModel built with "S" supplies two header records: record "1" holds the header texts and
''' record "2" holds the column widths. Loading copies both onto sheet 0, and saving reads sheet 0
''' back into both records under the user's ID and then reloads them.
''' </summary>
Public Class frmInputSetting
    Private Gubun As String
    Private mUsrR As cspVarSetup.clsVarSetup.userRecord

    Public Sub New(ByVal Gubun As String, ByVal mUsrR As cspVarSetup.clsVarSetup.userRecord)
        InitializeComponent()

        cspModComSpread.modComSpread.SpreadSetCursor(Me)

        Me.Gubun = Gubun
        Me.mUsrR = mUsrR

        Call HangmokSettingSpreadTagSet()
        Call HeaderTextDisplay()
    End Sub

    Private Sub HangmokSettingSpreadTagSet()
        ' Column 0 gets the tag "var1", column 1 gets "var2", and so on, matching the var slot
        ' numbering.
        With sprInput.Sheets("항목설정")
            For i As Integer = 0 To .ColumnCount - 1
                Dim tagName As String = String.Format("var{0}", i + 1)
                .Columns(i).Tag = tagName
            Next
        End With
    End Sub

    Private Sub HeaderTextDisplay()
        Dim vm As inputViewModel = New inputViewModel("S")

        Dim mModel1 As inputModel = vm.GetHeaderModel("1")
        Dim mModel2 As inputModel = vm.GetHeaderModel("2")

        ' When Auto is zero, the headers and widths set at design time stay unchanged.
        If mModel1.Auto <> 0 Then

            With sprInput.Sheets(0)
                For i As Integer = 1 To 30
                    Dim headerName As String = mModel1.var(i - 1)
                    ' Val turns an empty or non-numeric width into 0, which then falls back to
                    ' width 50.
                    Dim cellWidth As Integer = Val(mModel2.var(i - 1))
                    Dim col As Integer = i - 1

                    .Cells(0, col).Value = headerName
                    .Columns(col).Width = If(cellWidth = 0, 50, cellWidth)
                Next
            End With
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        With sprInput.Sheets(0)
            Dim vm As inputViewModel = New inputViewModel("S")
            Dim mModel As inputModel = vm.GetHeaderModel("1")
            Dim mModel2 As inputModel = vm.GetHeaderModel("2")

            Dim pModel As inputModel = New inputModel(Nothing)
            Dim pModel2 As inputModel = New inputModel(Nothing)

            ' Auto is copied from the stored records so that saving does not change the flag.
            pModel.Auto = mModel.Auto
            pModel.Gubun = "S"
            pModel.Header = "1"
            pModel2.Auto = mModel2.Auto
            pModel2.Gubun = "S"
            pModel2.Header = "2"

            For i As Integer = 0 To .ColumnCount - 1
                Dim colNum As Integer = i + 1
                pModel.var(i) = Trim(.Cells(0, i).Value)
                pModel2.var(i) = .Columns(i).Width
            Next

            ' Texts and widths are saved as separate records, "1" and "2".
            vm.Save(pModel, mUsrR.ID)
            vm.Save(pModel2, mUsrR.ID)

            Call cspModCommon.modCommon.Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")

            Call HeaderTextDisplay()
        End With
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
