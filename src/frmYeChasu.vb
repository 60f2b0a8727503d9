' Loads a kt name and its linked irpckind rows into com_Chasu when the form opens, and closes the
' form whenever a step has nothing to show. TitleText supplies the lookup key and is cleared once
' it is read.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmYeChasu

    Private Sub frmYeChasu_Load(sender As Object, e As EventArgs) Handles Me.Load

        mSearch()

    End Sub

    Public Sub mSearch()

        Dim dt As DataTable = New DataTable
        Dim strSQL As String

        Dim strKtCode As String = ""
        Dim strKtKita As String = ""

        If Trim(TitleText) = "" Then
            Me.Close()
            Exit Sub
        End If

        ' Only the first two characters are used, and "13" is put in front of them, so a title of
        ' "AB7" queries kt_code '13AB'. Because TitleText is cleared here, a second call closes
        ' the form unless the title is set again.
        strKtCode = Mid(Trim(TitleText), 1, 2)
        TitleText = ""

        strSQL = ""
        strSQL = strSQL & ControlChars.Lf & "SELECT kt_myung, kt_kita"
        strSQL = strSQL & ControlChars.Lf & "FROM kt"
        strSQL = strSQL & ControlChars.Lf & "WHERE kt_code = '" & "13" & MySqlHelper.EscapeString(strKtCode) & "' "

        dt = modCommon.My_SELECT(DbConnection, strSQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            lbl_Myung.Text = ""
            strKtKita = ""
        Else
            ' Appending "" turns a DBNull column into an empty string.
            lbl_Myung.Text = dt.Rows(0)("kt_myung") & ""
            strKtKita = Trim(dt.Rows(0)("kt_kita") & "")
        End If
        dt = Nothing

        ' kt_kita becomes the vcncode filter for the second query, so without it there is nothing
        ' to list.
        If strKtKita = "" Then
            Me.Close()
            Exit Sub
        End If

        com_Chasu.Items.Clear()

        strSQL = ""
        strSQL = strSQL & ControlChars.Lf & "SELECT * FROM irpckind"
        strSQL = strSQL & ControlChars.Lf & "WHERE vcncode = '" & MySqlHelper.EscapeString(strKtKita) & "' "
        strSQL = strSQL & ControlChars.Lf & "ORDER BY vcntime "

        dt = modCommon.My_SELECT(DbConnection, strSQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            com_Chasu.Text = ""
            Me.Close()
            Exit Sub
        End If

        For intI As Integer = 0 To dt.Rows.Count - 1
            ' Each item reads as the time, a space, and then the name, in vcntime order.
            com_Chasu.Items.Add(dt.Rows(intI)("vcntime") & " " & dt.Rows(intI)("vcntmename"))
        Next intI

        dt = Nothing

    End Sub

End Class
