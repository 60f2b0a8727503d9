' Marks a chart's records on a month calendar held in a spreadsheet control. It builds a monthly
' table name, passes it to TableCreate, queries that table and paints the day cells whose numbers
' match. Each day takes a pair of columns: the even column holds the day number and the column to
' its left receives the record's text. A pink base colour is replaced by one chosen from the visit
' type and the jr_chojae code.
Imports ComPublic.EMRWardRecord
Imports cspModCommon.modCommon
Imports System.Drawing.Imaging
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmCalendarList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' sprObj is late bound, so Sheets, Cells and their properties are resolved at run time. YM is
    ''' appended to JRTABLE to pick the month's table.
    ''' </summary>
    Public Sub CalSet(sprObj As Object, ByVal YM As String)

        Dim RS As New DataTable
        Dim JRTABLEYYMM As String = ""
        Dim SQL As String
        Dim RowCount As Integer


        ' With an empty chart box nothing is queried and the grid is left unchanged.
        If Trim(Private_Main.Public_Main.txt_chart.text) <> "" Then

            JRTABLEYYMM = JRTABLE & YM

            Call TableCreate(DbConnection, JITEM, (DBNAME & JR.Saup), JRTABLEYYMM)

            SQL = ""
            SQL = SQL & ControlChars.Lf & "SELECT jr_weibgu, jr_dd, jr_yuhyung, jr_jinchal, jr_chojae, jr_caltext"
            SQL = SQL & ControlChars.Lf & "FROM " & JRTABLEYYMM & " "
            ' Backslashes are doubled before quotes are doubled. A value like ab'c becomes ab''c
            ' inside the literal, and a trailing backslash cannot escape the closing quote.
            SQL = SQL & ControlChars.Lf & "WHERE jr_saup = '" & Replace(Replace(JR.Saup, "\", "\\"), "'", "''") & "' "
            SQL = SQL & ControlChars.Lf & "  AND jr_chart = '" & Replace(Replace(JR.Chart, "\", "\\"), "'", "''") & "' "
            ' Rows whose jr_dc is '1' are left off the calendar.
            SQL = SQL & ControlChars.Lf & "  AND jr_dc <> '1' "
            ' When several rows fall on the same day, each one repaints the same cells. The row
            ' that sorts last by jr_ymd, visit type and jr_weibgu therefore decides the final
            ' colour and text.
            SQL = SQL & ControlChars.Lf & "ORDER BY jr_ymd ASC, jr_yuhyung ASC, jr_weibgu ASC "
            RS = My_SELECT(DbConnection, SQL, DBNAME & JR.Saup)

            ' With no rows nothing is painted, and control jumps straight to the cleanup label.
            If RS.Rows.Count <= 0 Then
                GoTo Exit_Sub
            End If

            ' Each record is checked against all 42 cells of a six-row, seven-day grid. If two
            ' non-gray cells show the same number, both are marked.
            For I As Integer = 0 To RS.Rows.Count - 1

                For RowCount = 0 To 5

                    For J As Integer = 1 To 7

                        With sprObj

                            ' Cells whose number is drawn in DarkGray are never marked, even when
                            ' the number matches.
                            If CType(.Sheets(0).Cells(RowCount, J * 2).ForeColor, Color) <> Color.DarkGray Then

                                ' The cell value and jr_dd are compared as objects. For example, a
                                ' record with jr_dd 15 that matches at RowCount 2 and J = 3 paints
                                ' column 6 and writes its text into column 5.
                                If .Sheets(0).Cells(RowCount, J * 2).Value = RS.Rows(I).Item("jr_dd") Then

                                    ' This pink stays when the visit type matches and jr_chojae is
                                    ' none of the codes below.
                                    .Sheets(0).Cells(RowCount, J * 2).BackColor = Color.FromArgb(255, 192, 192)
                                    .Sheets(0).Cells(RowCount, J * 2 - 1).Value = RS.Rows(I).Item("jr_caltext")

                                    ' A different visit type gets the same colour as code "D". The
                                    ' cell's Tag keeps the day's yyyyMMdd date that the clicks read.
                                    If Trim(RS.Rows(I).Item("jr_yuhyung")) <> Trim(JR.Yuhyung) Then
                                        .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("DEFAB8")
                                    Else
                                        ' UCase lets lowercase codes such as "a" match the letter
                                        ' cases.
                                        Select Case UCase(RS.Rows(I).Item("jr_chojae"))
                                            Case "1"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("FFC0C0") 'jojik
                                            Case "2"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("FF80C0") 'office
                                            Case "3"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("00C0C0") 'eye
                                            Case "4"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("008000") 'nerve
                                            Case "5"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("8DD3F5") 'skin
                                            Case "6"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("00C000") '내과
                                            Case "7"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("C0C0FF") 'anes
                                            Case "8"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("BFBFBF") 'super
                                            Case "9"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("FF00FF") '영양과
                                            Case "A"
                                                ' Codes "6" and "A" produce the same green.
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("00C000") 'rad
                                            Case "B"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("F1F46C") 'Uro
                                            Case "C"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("BFA6DB") 'fam 보라
                                            Case "D"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("DEFAB8") 'acu
                                            Case "E"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("00C040") 'or 초록
                                            Case "F"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("008080") 'acu 블루
                                            Case "G"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("0000FF") 'acu 블루
                                            Case "H"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("00FF80") 'acu
                                            Case "I"
                                                .Sheets(0).Cells(RowCount, J * 2).BackColor = ConvertToRbg("C000C0") 'acu
                                        End Select
                                    End If
                                End If
                            End If
                        End With
                    Next
                Next
            Next

' Reached both after the loops finish and from the early exit when the query returns nothing.
Exit_Sub:
            RS = Nothing
        End If

    End Sub
End Class
