' Wraps a text-entry control behind IChamgoInput. The Input button raises OnInputClicked so a
' listener can read Code and Chamgo from chamgoEdit. Cancel closes the form without raising the
' event.
Imports cspRefInterface

Public Class frmChamgoInput
    Implements IChamgoInput

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnInput_Click(sender As Object, e As EventArgs) Handles btnInput.Click
        RaiseEvent OnInputClicked()
    End Sub

    Public Event OnInputClicked() Implements IChamgoInput.OnInputClicked

    Public ReadOnly Property Code As String Implements IChamgoInput.Code
        Get
            Return chamgoEdit.Code
        End Get
    End Property

    Public ReadOnly Property Chamgo As String Implements IChamgoInput.Chamgo
        Get
            Return chamgoEdit.Text
        End Get
    End Property
End Class
