Imports System.Data.SqlClient
Imports cspModCommon

''' <summary>
''' Read-only view of one cc code row: its code, name and three extra columns.
''' </summary>
Public Interface ICcNode
    ReadOnly Property Code As String
    ReadOnly Property Myung As String
    ReadOnly Property Etc1 As String
    ReadOnly Property Etc2 As String
    ReadOnly Property Etc3 As String
End Interface

''' <summary>
''' Can be filled from a SqlDataReader or a DataRow; CcRepository.GetCcNodes uses the DataRow form.
''' </summary>
Public Class CcNode
    Implements ICcNode

    Public ReadOnly Property Code As String Implements ICcNode.Code
    Public ReadOnly Property Myung As String Implements ICcNode.Myung
    Public ReadOnly Property Etc1 As String Implements ICcNode.Etc1
    Public ReadOnly Property Etc2 As String Implements ICcNode.Etc2

    Public ReadOnly Property Etc3 As String Implements ICcNode.Etc3

    Public Sub New(reader As SqlDataReader)
        ' & "" turns a DBNull code into "". The other columns go through modCommon.ReadString.
        Code = reader!cc_code & ""
        Myung = modCommon.ReadString(reader!cc_myung)
        Etc1 = modCommon.ReadString(reader!cc_Etc1)
        Etc2 = modCommon.ReadString(reader!cc_Etc2)
        Etc3 = modCommon.ReadString(reader!cc_Etc3)
    End Sub

    Public Sub New(r As DataRow)
        ' DBNull.ToString returns an empty string, so a null code becomes "".
        Code = r("cc_code").ToString()
        Myung = modCommon.ReadString_DataRow(r("cc_myung"))
        Etc1 = modCommon.ReadString_DataRow(r("cc_Etc1"))
        Etc2 = modCommon.ReadString_DataRow(r("cc_Etc2"))
        Etc3 = modCommon.ReadString_DataRow(r("cc_Etc3"))
    End Sub

End Class
