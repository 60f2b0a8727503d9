' Builds a node from one DataRow, trimming each cc_ column into a property.
Imports cspModCommon

Public Class CcNode
    Friend Property Code As String
    Friend Property Name As String
    Friend Property Myung As String
    Friend Property LBunryu As String
    Friend Property MBunryu As String
    Friend Property SBunryu As String
    Public Sub New(dr As DataRow)
        ' Appending "" turns DBNull into an empty string before Trim. Name comes from cc_etc1, and
        ' MBunryu and SBunryu from cc_etc2 and cc_etc3.
        Code = Trim(dr.Item("cc_code") & "")
        Myung = Trim(dr.Item("cc_myung") & "")
        LBunryu = Trim(dr.Item("cc_bunryu") & "")
        Name = Trim(dr.Item("cc_etc1") & "")
        MBunryu = Trim(dr.Item("cc_etc2") & "")
        SBunryu = Trim(dr.Item("cc_etc3") & "")
    End Sub
End Class
