' Loads all users' code entries once into a shared list, shows the current user's entries, fills a
' combo box with other users and shows the selected user's entries. Every lookup filters that
' list, so it reflects the repository as of the last LoadAll. Save copies chosen entries into the
' current user's set after confirming overwrites.
Imports cspVarSetup.clsVarSetup
Imports cspModCommon.modCommon
Imports cspModCommon
Public Class CheopGetCodeController
    ReadOnly _view As ICheopGetCode
    ReadOnly _mUsrR As userRecord
    ''' <summary>
    ''' Filled by SetCheopDatas; GetCds and AnotherCds throw if it is still Nothing.
    ''' </summary>
    Private _cds As List(Of HCheopDataModel)

    Private Function GetCds(ByVal id As String) As List(Of HCheopDataModel)
        ' Matching is a case-insensitive whole-id comparison, so id "ab" does not match user "abc".
        ' Entries with no user give Nothing, which counts as False and drops them.
        Return _cds.FindAll(Function(x) x.user?.Equals(id, StringComparison.OrdinalIgnoreCase))
    End Function

    Private ReadOnly Property AnotherCds As List(Of HCheopDataModel)
        Get
            ' Not on a Nothing comparison stays Nothing, so entries without a user are excluded
            ' here too.
            Return _cds.FindAll(Function(x) Not x.user?.Equals(_mUsrR.ID, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    Private Sub SetCheopDatas()
        _cds = HCheopDataRepository.GetUsersCodes()
    End Sub

    Private Sub SetComboboxAnotherUsers()
        Dim users = AnotherCds.Select(Function(x) x.user).Distinct().OrderBy(Function(x) x).
            Select(Function(x) (x, userNameSeek(x)))
        _view.SetComboboxAnotherUsers(users)
    End Sub

    Public Sub New(ByVal view As ICheopGetCode, ByVal mUsrR As userRecord)
        view.SetController(Me)
        _view = view
        _mUsrR = mUsrR
        LoadAll()
    End Sub

    Friend Sub LoadAll()
        SetCheopDatas()
        _view.ViewMyData(GetCds(_mUsrR.ID))
        SetComboboxAnotherUsers()
        ' Must follow the combo box fill so SelectedUserId reflects the new list.
        ViewAnotherUsersData(_view.SelectedUserId)
    End Sub
    Friend Function Save(cds As List(Of HCheopDataModel)) As Boolean
        If cds.Count = 0 Then
            Msg("가져오기 할 코드를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        Else
            Dim original = GetCds(_mUsrR.ID).Select(Function(x) x.chcode)
            Dim submit = cds.Select(Function(x) x.chcode)
            ' Intersect yields codes from the user's own list, so own A,B against submitted b,C
            ' reports B.
            Dim inter = original.Intersect(submit, StringComparer.OrdinalIgnoreCase)
            If inter.Count > 0 Then
                If Msg($"`{String.Join("`, `", inter)}` 코드가 존재합니다. 저장 시 다른 사용자 데이터가 덮어집니다. 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    Return False
                End If
            End If
            For Each cd In cds
                ' Deleting first makes the copy replace the current user's entry rather than add
                ' beside it.
                HCheopDataRepository.Delete(cd.chcode, _mUsrR.ID, 0)
                HCheopDataRepository.Copy(cd.chcode, _mUsrR.ID, cd.user)
            Next
        End If
        Return True
    End Function

    Friend Sub ViewAnotherUsersData(id As String)
        Dim cds = GetCds(id)
        _view.ViewAnotherUsersData(cds)
    End Sub
End Class
