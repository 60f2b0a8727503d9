''' <summary>A usage code row of br (hbr for 한방) as frmYongbupChamgo lists it: br_code, br_myung and br_toyak.</summary>
Public Class BrModel2
    Public Property Code As String = ""
    Public Property Myung As String = ""
    ''' <summary>The dosing slots of the usage, one character a slot ("1" given).</summary>
    Public Property Toyak As String = ""
End Class
