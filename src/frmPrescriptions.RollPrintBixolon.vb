' Prints a prescription receipt for one visit on a Bixolon label printer, sizing the label from
' the number of roll entries. The printer connection must succeed first. Setup, buffer clear,
' drawing, Prints and EndLabel then run in that fixed order. Header fields come from
' CurrentRecord, OrderData and the passed strings. Entries are grouped under a heading each time
' the trimmed hCode changes between consecutive rows. hCodeCount counts those same group changes
' separately.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure.jrRecord
Imports cspModCommon.modCommon
Imports cspModComRecord.modComRecord
Imports cspAI.clsAvailablePrescription
Imports Newtonsoft.Json
Imports ConvenientLib
Imports System.Drawing.Printing

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Private Sub RollPrintBixolon(ByVal Roll() As RollJy, ByVal Gyobu As String, ByVal Weibgu As String, ByVal Yuhyung As String, ByVal Ilyun As Integer, ByVal Dup As Integer, ByVal Sunbun As String, ByVal DoctorName As String, ByVal Meonheo As String, ByVal Naimsg As String, ByVal Chojae As String)

        Dim I As Integer
        Dim pPrinterName As String

        ' A blank configured roll printer name falls back to the system default printer.
        pPrinterName = Trim(WSREC.RollPrt)
        If pPrinterName = "" Then
            Dim PrinterSetting As PrinterSettings = New PrinterSettings()
            pPrinterName = PrinterSetting.DefaultPageSettings.PrinterSettings.PrinterName
        End If

        ' If the connection fails, nothing is printed and ReplaceInroll is skipped.
        If ConnectPrinter(pPrinterName) = False Then Return
        ' Label length allows 17 extra 35-unit row slots beyond the entry count. For example,
        ' UBound(Roll)=3 gives rRecord=20 and rLine=20+20*35=720, which is passed to SetPaper.
        Dim rRecord As Integer = UBound(Roll) + 17
        Dim rLine As Integer = 20 + (rRecord * 35)
        StartLabel()
        SetConfigOfPrinter(3, 20, modBixolon.BOTTOM, True, 0, False)
        SetPaper(0, 0, 812, rLine, 1, 0, 24)
        ClearBuffer()

        PrintDeviceFont(20, 0, 100, 1, 1, 0, False, "진료일자 : ")
        PrintDeviceFont(160, 0, 100, 1, 1, 0, True, sFormat(CurrentRecord.Ymd, "0000년 00월 00일") & Weibgu)
        PrintDeviceFont(20, 35, 100, 1, 1, 0, False, "주 치 의 : ")
        PrintDeviceFont(160, 35, 100, 1, 1, 0, False, DoctorName)
        PrintDeviceFont(450, 35, 100, 1, 1, 0, False, "면허번호 : ")
        PrintDeviceFont(590, 35, 100, 1, 1, 0, False, Meonheo)
        PrintBlock(18, 70, 798, 74, 0, 0)
        PrintDeviceFont(20, 90, 100, 1, 1, 0, False, "차트번호 : ")
        PrintDeviceFont(160, 90, 100, 1, 1, 0, True, CurrentRecord.Chart & " " & Yuhyung)
        PrintDeviceFont(450, 90, 100, 1, 1, 0, False, "수진자명 : ")
        PrintDeviceFont(590, 90, 100, 1, 1, 0, False, Trim(OrderData.Suname))
        PrintDeviceFont(20, 125, 100, 1, 1, 0, False, "주민번호 : ")
        ' Only the first seven ID characters are formatted as "000000-0"; the rest is replaced by
        ' six asterisks.
        PrintDeviceFont(160, 125, 100, 1, 1, 0, False, sFormat(Strings.Left(OrderData.Jumin, 7), "000000-0") & "******")
        PrintDeviceFont(450, 125, 100, 1, 1, 0, False, "나    이 : ")
        PrintDeviceFont(590, 125, 100, 1, 1, 0, False, Naimsg)
        PrintDeviceFont(20, 160, 100, 1, 1, 0, False, "초 재 진 : ")
        PrintDeviceFont(160, 160, 100, 1, 1, 0, False, Chojae)
        PrintDeviceFont(450, 160, 100, 1, 1, 0, False, "진료시간 : ")
        PrintDeviceFont(590, 160, 100, 1, 1, 0, False, sFormat(CurrentRecord.Time, "00:00"))
        PrintDeviceFont(20, 195, 100, 1, 1, 0, False, "순    번 : ")
        PrintDeviceFont(160, 195, 100, 1, 1, 0, False, Sunbun)
        PrintDeviceFont(450, 195, 100, 1, 1, 0, False, "교부번호 : ")
        PrintDeviceFont(590, 195, 100, 1, 1, 0, False, Gyobu)
        PrintBlock(18, 240, 798, 244, 0, 0)
        PrintDeviceFont(20, 260, 100, 1, 1, 0, False, "명칭")
        PrintDeviceFont(450, 260, 100, 1, 1, 0, False, "일투")
        PrintDeviceFont(540, 260, 100, 1, 1, 0, False, "D")
        PrintDeviceFont(590, 260, 100, 1, 1, 0, False, "총투")
        PrintDeviceFont(660, 260, 100, 1, 1, 0, False, "용법")
        PrintDeviceFont(750, 260, 100, 1, 1, 0, False, "예")
        PrintBlock(18, 295, 798, 299, 0, 0)

        Dim TempCode As String = ""
        Dim Ypos As Integer = 320
        ' Index 0 is never read. Rows with a blank hCode are skipped entirely and do not advance
        ' Ypos.
        For I = 1 To UBound(Roll)
            With Roll(I)
                If Trim(.hCode) = "" Then GoTo HeaderNext

                ' A heading line is printed only when the trimmed code differs from the previous
                ' printed row's code. It takes its own 35-unit row.
                If Trim(TempCode) <> Trim(.hCode) Then
                    PrintDeviceFont(20, Ypos, 100, 1, 1, 0, False, HCodeStr(.hCode))
                    TempCode = Trim(.hCode)
                    Ypos = Ypos + 35
                End If

                ' Codes "00" and "01" print only the name, cut to 50 by HLeft. Other codes cut the
                ' name to 30 to leave room for the dosage columns.
                If Trim(.hCode) = "00" Or Trim(.hCode) = "01" Then
                    PrintDeviceFont(20, Ypos, 100, 1, 1, 0, False, HLeft(Roll(I).Myung, 50, False))
                Else
                    PrintDeviceFont(20, Ypos, 100, 1, 1, 0, False, HLeft(Roll(I).Myung, 30, False))
                    PrintDeviceFont(470, Ypos, 100, 1, 1, 0, False, Trim(Roll(I).Ilto))
                    PrintDeviceFont(540, Ypos, 100, 1, 1, 0, False, Trim(Roll(I).Haesu))
                    PrintDeviceFont(610, Ypos, 100, 1, 1, 0, False, Trim(Roll(I).Chongto))
                    PrintDeviceFont(660, Ypos, 100, 1, 1, 0, False, Trim(Roll(I).Yongbup))
                    PrintDeviceFont(750, Ypos, 100, 1, 1, 0, False, Trim(Roll(I).Yewe))
                End If
                Ypos = Ypos + 35
            End With
HeaderNext:
        Next I

        Dim mSunapKumak As Double
        mSunapKumak = GetSunapKumak()
        ' The separator and total are drawn just below the last entry row, wherever Ypos ended.
        PrintBlock(18, Ypos, 798, Ypos + 4, 0, 0)
        PrintDeviceFont(20, Ypos + 20, 100, 1, 1, 0, False, "     수납급액: ")
        PrintDeviceFont(250, Ypos + 20, 100, 1, 1, 0, False, Format(mSunapKumak, "#,###,###,##0"))
        Prints(1, 1)
        EndLabel()
        ' Called only after the label has been sent and closed.
        ReplaceInroll(Ilyun, Dup)
    End Sub
    Private Function hCodeCount(ByVal Roll() As RollJy) As Integer
        Dim Scount As Integer
        Dim I As Integer
        Dim TempCode As String
        TempCode = ""
        Scount = 0
        ' Counts runs of equal trimmed hCode from index 1. Codes "01","01","02","01" give 3.
        ' Because TempCode starts empty, leading blank codes add nothing, but a blank after a
        ' non-blank code counts as a change.
        For I = 1 To UBound(Roll)
            If Trim(TempCode) <> Trim(Roll(I).hCode) Then
                Scount = Scount + 1
                TempCode = Trim(Roll(I).hCode)
            End If
        Next I
        hCodeCount = Scount
    End Function
End Class
