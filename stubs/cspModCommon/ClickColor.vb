' Stand-in for the maker's cspModCommon.ClickColor: the colours that mark kinds of rows and cells.
Namespace cspModCommon

    Public Class ClickColor
        Public Shared ReadOnly IbwonPatient As Color = Color.FromArgb(255, 235, 205)
        Public Shared ReadOnly ToosukOrder As Color = Color.FromArgb(220, 235, 255)
        Public Shared ReadOnly BesikComplete As Color = Color.FromArgb(210, 240, 210)
        Public Shared ReadOnly HyangJung As Color = Color.FromArgb(0, 128, 0)
        Public Shared ReadOnly MaYak As Color = Color.FromArgb(200, 0, 0)
        ''' <summary>Colour of a 정액 (fixed-rate) kind; no colour for none.</summary>
        Public Shared Function 정액구분(kind As Object) As Color
            Select Case Trim(modCommon.ReadString(kind))
                Case "" : Return Color.Empty
                Case "1" : Return Color.FromArgb(255, 250, 205)
                Case Else : Return Color.FromArgb(230, 230, 250)
            End Select
        End Function
    End Class
End Namespace
