''' <summary>
''' Form whose FirstLoad forwards all five arguments unchanged to HbA1cPanel.FirstLoad.
''' </summary>
Public Class frmShowHbA1c

  Public Sub FirstLoad(tSaup As String, tChart As String, tYmd As String, tYuhyung As String, Optional tHanbang As Boolean = False)
    HbA1cPanel.FirstLoad(tSaup, tChart, tYmd, tYuhyung, tHanbang)
  End Sub
End Class
