' Turns one column block of the vitals grid into an ntprRecord and writes that record as one row
' of the nstpr table. ntprReadFormSpread reads sheet 0 of VitalSpread starting at column nCol. It
' combines grid cells with patient fields read late-bound from Gan and with the logged-in user
' from Public_Main.mUsrR. ntprInsert then builds a single INSERT ... SET statement from that
' record, quoting text values through SqlValue, and runs it with My_EXECUTE. A caller reads first
' and then inserts, and the record is the only thing passed between the two methods.
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class TprVitalsForm
    Inherits UserControl

    ''' <summary>
    ''' Builds a record from the block that begins at nCol. Rows 2–12 hold four slots across
    ''' nCol..nCol+3, and rows 15–23 hold three slots across nCol..nCol+2. From row 24 down, most
    ''' rows hold one value in nCol or a start/end pair in nCol and nCol+2. Gan is typed Object, so
    ''' its members are resolved at run time, and a member Gan lacks fails only when the line
    ''' reading it runs.
    ''' </summary>
    Private Function ntprReadFormSpread(Auto As Double, nCol As Integer, Gan As Object) As ntprRecord
        With VitalSpread.Sheets(0)
            ' Row 52 is the first nurse signature. Trim turns an empty or all-space cell into "",
            ' and the next line then substitutes the logged-in user's ID, so an unsigned column is
            ' credited to whoever is saving.
            Dim nurseSign = Trim(.Cells(52, nCol).Value)
            nurseSign = If(nurseSign = "", Public_Main.mUsrR.ID, nurseSign)
            ' Auto is stored exactly as the caller passes it. itAuto is always 0, and Check and
            ' Gubun are fixed to "1" and "0" for every record built here.
            ntprReadFormSpread.Auto = Auto
            ntprReadFormSpread.itAuto = 0d
            ' Patient fields are copied straight from Gan's members, with no check or conversion
            ' in this method.
            ntprReadFormSpread.ibYmd = Gan.Ibymd
            ntprReadFormSpread.Ymd = Gan.Ymd
            ntprReadFormSpread.Check = "1"
            ntprReadFormSpread.Gubun = "0"
            ntprReadFormSpread.Saup = Gan.Saup
            ntprReadFormSpread.Chart = Gan.Chart
            ntprReadFormSpread.Yuhyung = Gan.yuhyung
            ntprReadFormSpread.Jinchal = Gan.jinchal
            ntprReadFormSpread.BsCode = Gan.bscode
            ntprReadFormSpread.SuName = Gan.suname
            ntprReadFormSpread.Nai = Gan.nai
            ntprReadFormSpread.Sex = Gan.sex
            ' Jumin, Tel and Juso are read from neither the grid nor Gan and are always stored
            ' empty.
            ntprReadFormSpread.Jumin = ""
            ' Val parses leading digits and stops at the first character it cannot use. For
            ' example, "12" gives 12, "3 days" gives 3, and text with no leading number gives 0.
            ' ibTerm later goes into an unquoted slot of the INSERT.
            ntprReadFormSpread.ibTerm = Val(.Cells(1, nCol).Value)

            ntprReadFormSpread.Tel = ""
            ntprReadFormSpread.Juso = ""

            ' Vital signs use four slots, and slot k comes from column nCol+k-1 of the same row:
            ' row 2 is high pressure, 3 low, 4 pulse, 5 respiration and 6 temperature. These
            ' fields take the cell's Value, so no display formatting is applied or stripped.
            ntprReadFormSpread.bpHigh1 = .Cells(2, nCol).Value
            ntprReadFormSpread.bpHigh2 = .Cells(2, nCol + 1).Value
            ntprReadFormSpread.bpHigh3 = .Cells(2, nCol + 2).Value
            ntprReadFormSpread.bpHigh4 = .Cells(2, nCol + 3).Value
            ntprReadFormSpread.bpLow1 = .Cells(3, nCol).Value
            ntprReadFormSpread.bpLow2 = .Cells(3, nCol + 1).Value
            ntprReadFormSpread.bpLow3 = .Cells(3, nCol + 2).Value
            ntprReadFormSpread.bpLow4 = .Cells(3, nCol + 3).Value
            ntprReadFormSpread.Pulse1 = .Cells(4, nCol).Value
            ntprReadFormSpread.Pulse2 = .Cells(4, nCol + 1).Value
            ntprReadFormSpread.Pulse3 = .Cells(4, nCol + 2).Value
            ntprReadFormSpread.Pulse4 = .Cells(4, nCol + 3).Value
            ntprReadFormSpread.Respire1 = .Cells(5, nCol).Value
            ntprReadFormSpread.Respire2 = .Cells(5, nCol + 1).Value
            ntprReadFormSpread.Respire3 = .Cells(5, nCol + 2).Value
            ntprReadFormSpread.Respire4 = .Cells(5, nCol + 3).Value
            ntprReadFormSpread.Temperature1 = .Cells(6, nCol).Value
            ntprReadFormSpread.Temperature2 = .Cells(6, nCol + 1).Value
            ntprReadFormSpread.Temperature3 = .Cells(6, nCol + 2).Value
            ntprReadFormSpread.Temperature4 = .Cells(6, nCol + 3).Value
            ' Time rows read the cell's displayed Text and remove every colon, so "08:30" is
            ' stored as "0830". The stored form therefore depends on how the cell is formatted for
            ' display.
            ntprReadFormSpread.Vstime1 = .Cells(7, nCol).Text.Replace(":", "")
            ntprReadFormSpread.Vstime2 = .Cells(7, nCol + 1).Text.Replace(":", "")
            ntprReadFormSpread.Vstime3 = .Cells(7, nCol + 2).Text.Replace(":", "")
            ntprReadFormSpread.Vstime4 = .Cells(7, nCol + 3).Text.Replace(":", "")
            ntprReadFormSpread.Glucosetime1 = .Cells(8, nCol).Text.Replace(":", "")
            ntprReadFormSpread.Glucosetime2 = .Cells(8, nCol + 1).Text.Replace(":", "")
            ntprReadFormSpread.Glucosetime3 = .Cells(8, nCol + 2).Text.Replace(":", "")
            ntprReadFormSpread.Glucosetime4 = .Cells(8, nCol + 3).Text.Replace(":", "")
            ' Glucose readings on row 9 use the same slot columns as the times on row 8, so
            ' Glucose2 and Glucosetime2 come from the same column.
            ntprReadFormSpread.Glucose1 = .Cells(9, nCol).Value
            ntprReadFormSpread.Glucose2 = .Cells(9, nCol + 1).Value
            ntprReadFormSpread.Glucose3 = .Cells(9, nCol + 2).Value
            ntprReadFormSpread.Glucose4 = .Cells(9, nCol + 3).Value
            ntprReadFormSpread.Insulintime1 = .Cells(10, nCol).Text.Replace(":", "")
            ntprReadFormSpread.Insulintime2 = .Cells(10, nCol + 1).Text.Replace(":", "")
            ntprReadFormSpread.Insulintime3 = .Cells(10, nCol + 2).Text.Replace(":", "")
            ntprReadFormSpread.Insulintime4 = .Cells(10, nCol + 3).Text.Replace(":", "")
            ' Rows 11 and 12 give two separate per-slot values, Ninsulin and Insulin, in the same
            ' columns as the row 10 times.
            ntprReadFormSpread.Ninsulin1 = .Cells(11, nCol).Value
            ntprReadFormSpread.Ninsulin2 = .Cells(11, nCol + 1).Value
            ntprReadFormSpread.Ninsulin3 = .Cells(11, nCol + 2).Value
            ntprReadFormSpread.Ninsulin4 = .Cells(11, nCol + 3).Value
            ntprReadFormSpread.Insulin1 = .Cells(12, nCol).Value
            ntprReadFormSpread.Insulin2 = .Cells(12, nCol + 1).Value
            ntprReadFormSpread.Insulin3 = .Cells(12, nCol + 2).Value
            ntprReadFormSpread.Insulin4 = .Cells(12, nCol + 3).Value
            ' Intake and output rows have three slots, nCol to nCol+2. Rows 13, 14 and 18 are not
            ' read by this method.
            ntprReadFormSpread.Oral1 = .Cells(15, nCol).Value
            ntprReadFormSpread.Oral2 = .Cells(15, nCol + 1).Value
            ntprReadFormSpread.Oral3 = .Cells(15, nCol + 2).Value
            ntprReadFormSpread.Parenteral1 = .Cells(16, nCol).Value
            ntprReadFormSpread.Parenteral2 = .Cells(16, nCol + 1).Value
            ntprReadFormSpread.Parenteral3 = .Cells(16, nCol + 2).Value
            ' Only the first total is read from row 17, and Totalintake2 and 3 are always empty.
            ' Row 23 is handled the same way for Totaloutput.
            ntprReadFormSpread.Totalintake1 = .Cells(17, nCol).Value
            ntprReadFormSpread.Totalintake2 = ""
            ntprReadFormSpread.Totalintake3 = ""
            ntprReadFormSpread.Urine1 = .Cells(19, nCol).Value
            ntprReadFormSpread.Urine2 = .Cells(19, nCol + 1).Value
            ntprReadFormSpread.Urine3 = .Cells(19, nCol + 2).Value
            ntprReadFormSpread.Stool1 = .Cells(20, nCol).Value
            ntprReadFormSpread.Stool2 = .Cells(20, nCol + 1).Value
            ntprReadFormSpread.Stool3 = .Cells(20, nCol + 2).Value
            ntprReadFormSpread.Stooltimes1 = .Cells(21, nCol).Value
            ntprReadFormSpread.Stooltimes2 = .Cells(21, nCol + 1).Value
            ntprReadFormSpread.Stooltimes3 = .Cells(21, nCol + 2).Value
            ntprReadFormSpread.Drainage1 = .Cells(22, nCol).Value
            ntprReadFormSpread.Drainage2 = .Cells(22, nCol + 1).Value
            ntprReadFormSpread.Drainage3 = .Cells(22, nCol + 2).Value
            ntprReadFormSpread.Totaloutput1 = .Cells(23, nCol).Value
            ntprReadFormSpread.Totaloutput2 = ""
            ntprReadFormSpread.Totaloutput3 = ""
            ' Fluid and Mixed run their three slots down the rows instead of across columns: rows
            ' 24–26 and 27–29, all in column nCol.
            ntprReadFormSpread.Fluid1 = .Cells(24, nCol).Value
            ntprReadFormSpread.Fluid2 = .Cells(25, nCol).Value
            ntprReadFormSpread.Fluid3 = .Cells(26, nCol).Value
            ntprReadFormSpread.Mixed1 = .Cells(27, nCol).Value
            ntprReadFormSpread.Mixed2 = .Cells(28, nCol).Value
            ntprReadFormSpread.Mixed3 = .Cells(29, nCol).Value
            ' Meal rows 31–33 are read transposed: the row chooses the slot (1 to 3) and the
            ' column chooses the field. Column nCol is the meal, nCol+1 is Tube and nCol+2 is
            ' Tubefeeding. So Breakfirst1, Tube1 and Tubefeeding1 all come from row 31, while
            ' Breakfirst2 and 3 stay empty.
            ntprReadFormSpread.Breakfirst1 = .Cells(31, nCol).Value
            ntprReadFormSpread.Breakfirst2 = ""
            ntprReadFormSpread.Breakfirst3 = ""
            ntprReadFormSpread.Lunch1 = .Cells(32, nCol).Value
            ntprReadFormSpread.Lunch2 = ""
            ntprReadFormSpread.Lunch3 = ""
            ntprReadFormSpread.Dinner1 = .Cells(33, nCol).Value
            ntprReadFormSpread.Dinner2 = ""
            ntprReadFormSpread.Dinner3 = ""
            ntprReadFormSpread.Tube1 = .Cells(31, nCol + 1).Value
            ntprReadFormSpread.Tube2 = .Cells(32, nCol + 1).Value
            ntprReadFormSpread.Tube3 = .Cells(33, nCol + 1).Value
            ntprReadFormSpread.Tubefeeding1 = .Cells(31, nCol + 2).Value
            ntprReadFormSpread.Tubefeeding2 = .Cells(32, nCol + 2).Value
            ntprReadFormSpread.Tubefeeding3 = .Cells(33, nCol + 2).Value

            ' Start/end pairs share a row, with the start in nCol and the end two columns over in
            ' nCol+2. The CPR pair (row 35) and the Artificial pair (row 40) strip colons like the
            ' time rows. The Oxygen pair (row 37) and the ekg pair (row 42) keep the raw Value.
            ntprReadFormSpread.Cprstart = .Cells(35, nCol).Text.Replace(":", "")
            ntprReadFormSpread.Cprend = .Cells(35, nCol + 2).Text.Replace(":", "")
            ntprReadFormSpread.Oxygenkeep = .Cells(37, nCol).Value
            ntprReadFormSpread.Oxygenout = .Cells(37, nCol + 2).Value
            ntprReadFormSpread.Oxygen = .Cells(38, nCol).Value
            ntprReadFormSpread.Artificialkeep = .Cells(40, nCol).Text.Replace(":", "")
            ntprReadFormSpread.Artificialout = .Cells(40, nCol + 2).Text.Replace(":", "")
            ntprReadFormSpread.ekgstart = .Cells(42, nCol).Value
            ntprReadFormSpread.ekgend = .Cells(42, nCol + 2).Value
            ntprReadFormSpread.ekgspo2 = .Cells(43, nCol).Value
            ' Rows 44–47 fill only the first of four slots. Slots 2–4 of each, and oxygen1–3, are
            ' always empty.
            ntprReadFormSpread.tintubation1 = .Cells(44, nCol).Value
            ntprReadFormSpread.tintubation2 = ""
            ntprReadFormSpread.tintubation3 = ""
            ntprReadFormSpread.tintubation4 = ""
            ntprReadFormSpread.lintubation1 = .Cells(45, nCol).Value
            ntprReadFormSpread.lintubation2 = ""
            ntprReadFormSpread.lintubation3 = ""
            ntprReadFormSpread.lintubation4 = ""
            ntprReadFormSpread.cintubation1 = .Cells(46, nCol).Value
            ntprReadFormSpread.cintubation2 = ""
            ntprReadFormSpread.cintubation3 = ""
            ntprReadFormSpread.cintubation4 = ""
            ntprReadFormSpread.foley1 = .Cells(47, nCol).Value
            ntprReadFormSpread.foley2 = ""
            ntprReadFormSpread.foley3 = ""
            ntprReadFormSpread.foley4 = ""
            ntprReadFormSpread.oxygen1 = ""
            ntprReadFormSpread.oxygen2 = ""
            ntprReadFormSpread.oxygen3 = ""
            ' erorder1–4 run down rows 48–51 in the single column nCol.
            ntprReadFormSpread.erorder1 = .Cells(48, nCol).Value
            ntprReadFormSpread.erorder2 = .Cells(49, nCol).Value
            ntprReadFormSpread.erorder3 = .Cells(50, nCol).Value
            ntprReadFormSpread.erorder4 = .Cells(51, nCol).Value
            ntprReadFormSpread.nursesign1 = nurseSign
            ' Only nursesign1 gets the user-ID fallback, while rows 53 and 54 are copied as they
            ' are. username always holds the logged-in user's name, whoever signed the column.
            ntprReadFormSpread.nursesign2 = .Cells(53, nCol).Value
            ntprReadFormSpread.nursesign3 = .Cells(54, nCol).Value
            ntprReadFormSpread.username = Public_Main.mUsrR.Name
            ' The five etc fields are never filled from the form.
            ntprReadFormSpread.etc1 = ""
            ntprReadFormSpread.etc2 = ""
            ntprReadFormSpread.etc3 = ""
            ntprReadFormSpread.etc4 = ""
            ntprReadFormSpread.etc5 = ""
        End With
    End Function

    ''' <summary>
    ''' Prepares a value to sit inside a single-quoted SQL literal. Nothing becomes "", so a missing
    ''' field is stored as an empty string rather than NULL. Any other value goes through
    ''' MySqlHelper.EscapeString, which backslash-escapes quotes and backslashes, so a'b becomes
    ''' a\'b and stays inside its quotes.
    ''' </summary>
    Private Shared Function SqlValue(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Issues one INSERT per call and does not look for an existing row first. Calling it twice
    ''' with the same record attempts two inserts, and only table constraints can reject the second.
    ''' </summary>
    Private Sub ntprInsert(ntR As ntprRecord)
        Dim SqlText As String
        ' INSERT ... SET names each column beside its value, so the pairs can be checked in order
        ' against the record. Auto, itAuto and ibTerm are interpolated unquoted; every other value
        ' is quoted and passed through SqlValue. tintubation1 is written to the column
        ' ntpr_tintubation, which, unlike the other numbered columns, has no digit.
        SqlText = $" INSERT nstpr SET
          ntpr_auto = {ntR.Auto}
        , ntpr_itauto = {ntR.itAuto}
        , ntpr_ibymd = '{SqlValue(ntR.ibYmd)}'
        , ntpr_ymd = '{SqlValue(ntR.Ymd)}'
        , ntpr_check = '{SqlValue(ntR.Check)}'
        , ntpr_gubun = '{SqlValue(ntR.Gubun)}'
        , ntpr_saup = '{SqlValue(ntR.Saup)}'
        , ntpr_chart = '{SqlValue(ntR.Chart)}'
        , ntpr_yuhyung = '{SqlValue(ntR.Yuhyung)}'
        , ntpr_jinchal = '{SqlValue(ntR.Jinchal)}'
        , ntpr_bscode = '{SqlValue(ntR.BsCode)}'
        , ntpr_suname = '{SqlValue(ntR.SuName)}'
        , ntpr_nai = '{SqlValue(ntR.Nai)}'
        , ntpr_sex = '{SqlValue(ntR.Sex)}'
        , ntpr_jumin = '{SqlValue(ntR.Jumin)}'
        , ntpr_ibterm = {ntR.ibTerm}
        , ntpr_tel = '{SqlValue(ntR.Tel)}'
        , ntpr_juso = '{SqlValue(ntR.Juso)}'
        , ntpr_bphigh1 = '{SqlValue(ntR.bpHigh1)}'
        , ntpr_bphigh2 = '{SqlValue(ntR.bpHigh2)}'
        , ntpr_bphigh3 = '{SqlValue(ntR.bpHigh3)}'
        , ntpr_bphigh4 = '{SqlValue(ntR.bpHigh4)}'
        , ntpr_bplow1 = '{SqlValue(ntR.bpLow1)}'
        , ntpr_bplow2 = '{SqlValue(ntR.bpLow2)}'
        , ntpr_bplow3 = '{SqlValue(ntR.bpLow3)}'
        , ntpr_bplow4 = '{SqlValue(ntR.bpLow4)}'
        , ntpr_pulse1 = '{SqlValue(ntR.Pulse1)}'
        , ntpr_pulse2 = '{SqlValue(ntR.Pulse2)}'
        , ntpr_pulse3 = '{SqlValue(ntR.Pulse3)}'
        , ntpr_pulse4 = '{SqlValue(ntR.Pulse4)}'
        , ntpr_respire1 = '{SqlValue(ntR.Respire1)}'
        , ntpr_respire2 = '{SqlValue(ntR.Respire2)}'
        , ntpr_respire3 = '{SqlValue(ntR.Respire3)}'
        , ntpr_respire4 = '{SqlValue(ntR.Respire4)}'
        , ntpr_temperature1 = '{SqlValue(ntR.Temperature1)}'
        , ntpr_temperature2 = '{SqlValue(ntR.Temperature2)}'
        , ntpr_temperature3 = '{SqlValue(ntR.Temperature3)}'
        , ntpr_temperature4 = '{SqlValue(ntR.Temperature4)}'
        , ntpr_vstime1 = '{SqlValue(ntR.Vstime1)}'
        , ntpr_vstime2 = '{SqlValue(ntR.Vstime2)}'
        , ntpr_vstime3 = '{SqlValue(ntR.Vstime3)}'
        , ntpr_vstime4 = '{SqlValue(ntR.Vstime4)}'
        , ntpr_glucosetime1 = '{SqlValue(ntR.Glucosetime1)}'
        , ntpr_glucosetime2 = '{SqlValue(ntR.Glucosetime2)}'
        , ntpr_glucosetime3 ='{SqlValue(ntR.Glucosetime3)}'
        , ntpr_glucosetime4 = '{SqlValue(ntR.Glucosetime4)}'
        , ntpr_glucose1 = '{SqlValue(ntR.Glucose1)}'
        , ntpr_glucose2 = '{SqlValue(ntR.Glucose2)}'
        , ntpr_glucose3 = '{SqlValue(ntR.Glucose3)}'
        , ntpr_glucose4 = '{SqlValue(ntR.Glucose4)}'
        , ntpr_insulintime1 = '{SqlValue(ntR.Insulintime1)}'
        , ntpr_insulintime2 = '{SqlValue(ntR.Insulintime2)}'
        , ntpr_insulintime3 = '{SqlValue(ntR.Insulintime3)}'
        , ntpr_insulintime4 = '{SqlValue(ntR.Insulintime4)}'
        , ntpr_ninsulin1 = '{SqlValue(ntR.Ninsulin1)}'
        , ntpr_ninsulin2 = '{SqlValue(ntR.Ninsulin2)}'
        , ntpr_ninsulin3 = '{SqlValue(ntR.Ninsulin3)}'
        , ntpr_ninsulin4 = '{SqlValue(ntR.Ninsulin4)}'
        , ntpr_insulin1 = '{SqlValue(ntR.Insulin1)}'
        , ntpr_insulin2 = '{SqlValue(ntR.Insulin2)}'
        , ntpr_insulin3 = '{SqlValue(ntR.Insulin3)}'
        , ntpr_insulin4 = '{SqlValue(ntR.Insulin4)}'
        , ntpr_oral1 = '{SqlValue(ntR.Oral1)}' 
        , ntpr_oral2 = '{SqlValue(ntR.Oral2)}'
        , ntpr_oral3 = '{SqlValue(ntR.Oral3)}'
        , ntpr_parenteral1 = '{SqlValue(ntR.Parenteral1)}'
        , ntpr_parenteral2 = '{SqlValue(ntR.Parenteral2)}'
        , ntpr_parenteral3 = '{SqlValue(ntR.Parenteral3)}'
        , ntpr_totalintake1 = '{SqlValue(ntR.Totalintake1)}'
        , ntpr_totalintake2 = '{SqlValue(ntR.Totalintake2)}'
        , ntpr_totalintake3 = '{SqlValue(ntR.Totalintake3)}'
        , ntpr_urine1 = '{SqlValue(ntR.Urine1)}'
        , ntpr_urine2 = '{SqlValue(ntR.Urine2)}'
        , ntpr_urine3 = '{SqlValue(ntR.Urine3)}'
        , ntpr_stool1 = '{SqlValue(ntR.Stool1)}'
        , ntpr_stool2 = '{SqlValue(ntR.Stool2)}'
        , ntpr_stool3 = '{SqlValue(ntR.Stool3)}'
        , ntpr_stooltimes1 = '{SqlValue(ntR.Stooltimes1)}'
        , ntpr_stooltimes2 = '{SqlValue(ntR.Stooltimes2)}'
        , ntpr_stooltimes3 = '{SqlValue(ntR.Stooltimes3)}'
        , ntpr_drainage1 = '{SqlValue(ntR.Drainage1)}'
        , ntpr_drainage2 = '{SqlValue(ntR.Drainage2)}'
        , ntpr_drainage3 = '{SqlValue(ntR.Drainage3)}'
        , ntpr_totaloutput1 = '{SqlValue(ntR.Totaloutput1)}'
        , ntpr_totaloutput2 = '{SqlValue(ntR.Totaloutput2)}'
        , ntpr_totaloutput3 = '{SqlValue(ntR.Totaloutput3)}'
        , ntpr_fluid1 = '{SqlValue(ntR.Fluid1)}'
        , ntpr_fluid2 = '{SqlValue(ntR.Fluid2)}'
        , ntpr_fluid3 = '{SqlValue(ntR.Fluid3)}'
        , ntpr_mixed1 = '{SqlValue(ntR.Mixed1)}'
        , ntpr_mixed2 = '{SqlValue(ntR.Mixed2)}'
        , ntpr_mixed3 = '{SqlValue(ntR.Mixed3)}'
        , ntpr_breakfirst1 = '{SqlValue(ntR.Breakfirst1)}'
        , ntpr_breakfirst2 = '{SqlValue(ntR.Breakfirst2)}'
        , ntpr_breakfirst3 = '{SqlValue(ntR.Breakfirst3)}'
        , ntpr_lunch1 = '{SqlValue(ntR.Lunch1)}'
        , ntpr_lunch2 = '{SqlValue(ntR.Lunch2)}'
        , ntpr_lunch3 = '{SqlValue(ntR.Lunch3)}'
        , ntpr_dinner1 = '{SqlValue(ntR.Dinner1)}'
        , ntpr_dinner2 = '{SqlValue(ntR.Dinner2)}'
        , ntpr_dinner3 = '{SqlValue(ntR.Dinner3)}'
        , ntpr_tube1 = '{SqlValue(ntR.Tube1)}'
        , ntpr_tube2 = '{SqlValue(ntR.Tube2)}'
        , ntpr_tube3 = '{SqlValue(ntR.Tube3)}'
        , ntpr_tubefeeding1 = '{SqlValue(ntR.Tubefeeding1)}'
        , ntpr_tubefeeding2 = '{SqlValue(ntR.Tubefeeding2)}'
        , ntpr_tubefeeding3 = '{SqlValue(ntR.Tubefeeding3)}'
        , ntpr_cprstart = '{SqlValue(ntR.Cprstart)}'
        , ntpr_cprend = '{SqlValue(ntR.Cprend)}'
        , ntpr_oxygenkeep ='{SqlValue(ntR.Oxygenkeep)}' 
        , ntpr_oxygenout = '{SqlValue(ntR.Oxygenout)}'
        , ntpr_oxygen = '{SqlValue(ntR.Oxygen)}'
        , ntpr_artificialkeep = '{SqlValue(ntR.Artificialkeep)}'
        , ntpr_artificialout = '{SqlValue(ntR.Artificialout)}'
        , ntpr_ekgstart = '{SqlValue(ntR.ekgstart)}'
        , ntpr_ekgend = '{SqlValue(ntR.ekgend)}'
        , ntpr_ekgspo2 = '{SqlValue(ntR.ekgspo2)}'
        , ntpr_tintubation = '{SqlValue(ntR.tintubation1)}' 
        , ntpr_tintubation2 = '{SqlValue(ntR.tintubation2)}' 
        , ntpr_tintubation3 = '{SqlValue(ntR.tintubation3)}' 
        , ntpr_tintubation4 = '{SqlValue(ntR.tintubation4)}' 
        , ntpr_lintubation1 = '{SqlValue(ntR.lintubation1)}' 
        , ntpr_lintubation2 = '{SqlValue(ntR.lintubation2)}' 
        , ntpr_lintubation3 = '{SqlValue(ntR.lintubation3)}' 
        , ntpr_lintubation4 = '{SqlValue(ntR.lintubation4)}' 
        , ntpr_cintubation1 = '{SqlValue(ntR.cintubation1)}' 
        , ntpr_cintubation2 = '{SqlValue(ntR.cintubation2)}' 
        , ntpr_cintubation3 = '{SqlValue(ntR.cintubation3)}' 
        , ntpr_cintubation4 = '{SqlValue(ntR.cintubation4)}' 
        , ntpr_foley1 = '{SqlValue(ntR.foley1)}' 
        , ntpr_foley2 = '{SqlValue(ntR.foley2)}' 
        , ntpr_foley3 = '{SqlValue(ntR.foley3)}' 
        , ntpr_foley4 = '{SqlValue(ntR.foley4)}' 
        , ntpr_oxygen1 = '{SqlValue(ntR.oxygen1)}' 
        , ntpr_oxygen2 = '{SqlValue(ntR.oxygen2)}' 
        , ntpr_oxygen3 = '{SqlValue(ntR.oxygen3)}' 
        , ntpr_erorder1 = '{SqlValue(ntR.erorder1)}' 
        , ntpr_erorder2 = '{SqlValue(ntR.erorder2)}' 
        , ntpr_erorder3 = '{SqlValue(ntR.erorder3)}' 
        , ntpr_erorder4 = '{SqlValue(ntR.erorder4)}' 
        , ntpr_nursesign1 = '{SqlValue(ntR.nursesign1)}' 
        , ntpr_nursesign2 = '{SqlValue(ntR.nursesign2)}' 
        , ntpr_nursesign3 = '{SqlValue(ntR.nursesign3)}' 
        , ntpr_username = '{SqlValue(ntR.username)}' 
        , ntpr_etc1 = '{SqlValue(ntR.etc1)}' 
        , ntpr_etc2 = '{SqlValue(ntR.etc2)}' 
        , ntpr_etc3 = '{SqlValue(ntR.etc3)}' 
        , ntpr_etc4 = '{SqlValue(ntR.etc4)}' 
        , ntpr_etc5 = '{SqlValue(ntR.etc5)}' "
        ' Sends the whole statement in one call with DbConnection and WSREC.DBDir. This method
        ' neither catches errors nor inspects a result, so how a failure surfaces is decided
        ' inside My_EXECUTE.
        My_EXECUTE(DbConnection, SqlText, WSREC.DBDir)
    End Sub

End Class
