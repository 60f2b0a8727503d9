Imports cspControls
Imports cspModCommon
''' <summary>
''' Validates the code and text, hands them to the callback as a tuple, then closes the view.
''' </summary>
Public Class ChamgoInputPresenter
    ReadOnly _view As IChamgoInput
    ReadOnly _action As Action(Of (String, String))

    Private Function ValidInput() As Boolean
        If _view.Code = "" Then
            modCommon.Msg("명세서 참고사항 코드를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' 명세서 참고사항(내용) 입력 요구
        If _view.Chamgo = "" Then
            modCommon.Msg("명세서 참고사항을 입력하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        Return True
    End Function

    Private Sub OnInputClicked()
        If ValidInput() = False Then Return
        ' When no callback was given, nothing is passed on and the form still closes.
        _action?.Invoke((_view.Code, _view.Chamgo))
        ' The view must be a Form, or this CType throws.
        Dim form = CType(_view, Form)
        form.Close()
    End Sub

    Sub New(view As IChamgoInput, action As Action(Of (String, String)))
        _view = view
        _action = action
        AddHandler _view.OnInputClicked, AddressOf OnInputClicked
    End Sub

End Class
