' Saves an edited vitals/nursing chart row back to the nstpr table by flattening an ntprRecord
' into one object array, escaping its string entries, and splicing them into a single UPDATE
' statement with String.Format. Array position and placeholder number are tied together: element i
' fills {i}, so the field list and the SET list must stay in the same order. The finished SQL text
' is handed to My_EXECUTE with the form's DbConnection and WSREC.DBDir, and this Sub returns
' nothing to its caller.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports cspModCommon.modCommon

Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Takes an already-filled record and writes every listed column of the row whose ntpr_auto
    ''' matches ntR.Auto, so any field left unset on the record overwrites that column with its
    ''' formatted value rather than being skipped.
    ''' </summary>
    Private Sub ntprUpdate(ByVal ntR As ntprRecord)
        Dim sql As String
        ' Holds 132 values, indexes 0 to 131, in exactly the order of the {n} placeholders below;
        ' for example, Oral1 sits at index 44 and so fills ntpr_oral1, and Auto is last at 131 for
        ' the WHERE clause. Inserting or removing a field here without renumbering the SQL shifts
        ' every later column onto the wrong value.
        Dim args As Object() = {
    ntR.bpHigh1, ntR.bpHigh2, ntR.bpHigh3, ntR.bpHigh4,
    ntR.bpLow1, ntR.bpLow2, ntR.bpLow3, ntR.bpLow4,
    ntR.Pulse1, ntR.Pulse2, ntR.Pulse3, ntR.Pulse4,
    ntR.Respire1, ntR.Respire2, ntR.Respire3, ntR.Respire4,
    ntR.Temperature1, ntR.Temperature2, ntR.Temperature3, ntR.Temperature4,
    ntR.Vstime1, ntR.Vstime2, ntR.Vstime3, ntR.Vstime4,
    ntR.Glucosetime1, ntR.Glucosetime2, ntR.Glucosetime3, ntR.Glucosetime4,
    ntR.Glucose1, ntR.Glucose2, ntR.Glucose3, ntR.Glucose4,
    ntR.Insulintime1, ntR.Insulintime2, ntR.Insulintime3, ntR.Insulintime4,
    ntR.Ninsulin1, ntR.Ninsulin2, ntR.Ninsulin3, ntR.Ninsulin4,
    ntR.Insulin1, ntR.Insulin2, ntR.Insulin3, ntR.Insulin4,
    ntR.Oral1, ntR.Oral2, ntR.Oral3,
    ntR.Parenteral1, ntR.Parenteral2, ntR.Parenteral3,
    ntR.Totalintake1, ntR.Totalintake2, ntR.Totalintake3,
    ntR.Urine1, ntR.Urine2, ntR.Urine3,
    ntR.Stool1, ntR.Stool2, ntR.Stool3,
    ntR.Stooltimes1, ntR.Stooltimes2, ntR.Stooltimes3,
    ntR.Drainage1, ntR.Drainage2, ntR.Drainage3,
    ntR.Totaloutput1, ntR.Totaloutput2, ntR.Totaloutput3,
    ntR.Fluid1, ntR.Fluid2, ntR.Fluid3,
    ntR.Mixed1, ntR.Mixed2, ntR.Mixed3,
    ntR.Breakfirst1, ntR.Breakfirst2, ntR.Breakfirst3,
    ntR.Lunch1, ntR.Lunch2, ntR.Lunch3,
    ntR.Dinner1, ntR.Dinner2, ntR.Dinner3,
    ntR.Tube1, ntR.Tube2, ntR.Tube3,
    ntR.Tubefeeding1, ntR.Tubefeeding2, ntR.Tubefeeding3,
    ntR.Cprstart, ntR.Cprend, ntR.Oxygenkeep, ntR.Oxygenout, ntR.Oxygen, ntR.Artificialkeep, ntR.Artificialout,
    ntR.ekgstart, ntR.ekgend, ntR.ekgspo2,
    ntR.tintubation1, ntR.tintubation2, ntR.tintubation3, ntR.tintubation4,
    ntR.lintubation1, ntR.lintubation2, ntR.lintubation3, ntR.lintubation4,
    ntR.cintubation1, ntR.cintubation2, ntR.cintubation3, ntR.cintubation4,
    ntR.foley1, ntR.foley2, ntR.foley3, ntR.foley4,
    ntR.oxygen1, ntR.oxygen2, ntR.oxygen3,
    ntR.erorder1, ntR.erorder2, ntR.erorder3, ntR.erorder4,
    ntR.nursesign1, ntR.nursesign2, ntR.nursesign3,
    ntR.username,
    ntR.etc1, ntR.etc2, ntR.etc3, ntR.etc4, ntR.etc5,
    ntR.Auto}
        ' Walks the whole array in place before formatting, so the escaped text, not the raw text,
        ' is what String.Format later sees.
        For i As Integer = 0 To args.Length - 1
            ' The check runs at runtime because the array is typed Object; numbers, dates and
            ' other non-string values pass through unchanged. Nothing also fails this test and is
            ' then rendered by String.Format as an empty string, giving ''.
            If TypeOf args(i) Is String Then
                ' MySqlHelper.EscapeString backslash-escapes quote and backslash characters, so a
                ' note such as O'Neil becomes O\'Neil and stays inside its surrounding '...'
                ' literal instead of ending it early.
                args(i) = MySqlHelper.EscapeString(CStr(args(i)))
            End If
        Next
        ' Every SET value is wrapped in single quotes, so MySQL receives text literals and
        ' converts them to each column's type. Non-string values are formatted with the current
        ' culture, so a Date's text depends on the machine's regional settings. {131} has no
        ' quotes: an Auto of 57 yields WHERE ntpr_auto = 57, which limits the update to that one
        ' row.
        sql = String.Format(" UPDATE nstpr SET
          ntpr_bphigh1 = '{0}'
        , ntpr_bphigh2 = '{1}'
        , ntpr_bphigh3 = '{2}'
        , ntpr_bphigh4 = '{3}'
        , ntpr_bplow1 = '{4}'
        , ntpr_bplow2 = '{5}'
        , ntpr_bplow3 = '{6}'
        , ntpr_bplow4 = '{7}'
        , ntpr_pulse1 = '{8}'
        , ntpr_pulse2 = '{9}'
        , ntpr_pulse3 = '{10}'
        , ntpr_pulse4 = '{11}'
        , ntpr_respire1 = '{12}'
        , ntpr_respire2 = '{13}'
        , ntpr_respire3 = '{14}'
        , ntpr_respire4 = '{15}'
        , ntpr_temperature1 = '{16}'
        , ntpr_temperature2 = '{17}'
        , ntpr_temperature3 = '{18}'
        , ntpr_temperature4 = '{19}'
        , ntpr_vstime1 = '{20}'
        , ntpr_vstime2 = '{21}'
        , ntpr_vstime3 = '{22}'
        , ntpr_vstime4 = '{23}'
        , ntpr_glucosetime1 = '{24}'
        , ntpr_glucosetime2 = '{25}'
        , ntpr_glucosetime3 ='{26}'
        , ntpr_glucosetime4 = '{27}'
        , ntpr_glucose1 = '{28}'
        , ntpr_glucose2 = '{29}'
        , ntpr_glucose3 = '{30}'
        , ntpr_glucose4 = '{31}'
        , ntpr_insulintime1 = '{32}'
        , ntpr_insulintime2 = '{33}'
        , ntpr_insulintime3 = '{34}'
        , ntpr_insulintime4 = '{35}'
        , ntpr_ninsulin1 = '{36}'
        , ntpr_ninsulin2 = '{37}'
        , ntpr_ninsulin3 = '{38}'
        , ntpr_ninsulin4 = '{39}'
        , ntpr_insulin1 = '{40}'
        , ntpr_insulin2 = '{41}'
        , ntpr_insulin3 = '{42}'
        , ntpr_insulin4 = '{43}'
        , ntpr_oral1 = '{44}' 
        , ntpr_oral2 = '{45}'
        , ntpr_oral3 = '{46}'
        , ntpr_parenteral1 = '{47}'
        , ntpr_parenteral2 = '{48}'
        , ntpr_parenteral3 = '{49}'
        , ntpr_totalintake1 = '{50}'
        , ntpr_totalintake2 = '{51}'
        , ntpr_totalintake3 = '{52}'
        , ntpr_urine1 = '{53}'
        , ntpr_urine2 = '{54}'
        , ntpr_urine3 = '{55}'
        , ntpr_stool1 = '{56}'
        , ntpr_stool2 = '{57}'
        , ntpr_stool3 = '{58}'
        , ntpr_stooltimes1 = '{59}'
        , ntpr_stooltimes2 = '{60}'
        , ntpr_stooltimes3 = '{61}'
        , ntpr_drainage1 = '{62}'
        , ntpr_drainage2 = '{63}'
        , ntpr_drainage3 = '{64}'
        , ntpr_totaloutput1 = '{65}'
        , ntpr_totaloutput2 = '{66}'
        , ntpr_totaloutput3 = '{67}'
        , ntpr_fluid1 = '{68}'
        , ntpr_fluid2 = '{69}'
        , ntpr_fluid3 = '{70}'
        , ntpr_mixed1 = '{71}'
        , ntpr_mixed2 = '{72}'
        , ntpr_mixed3 = '{73}'
        , ntpr_breakfirst1 = '{74}'
        , ntpr_breakfirst2 = '{75}'
        , ntpr_breakfirst3 = '{76}'
        , ntpr_lunch1 = '{77}'
        , ntpr_lunch2 = '{78}'
        , ntpr_lunch3 = '{79}'
        , ntpr_dinner1 = '{80}'
        , ntpr_dinner2 = '{81}'
        , ntpr_dinner3 = '{82}'
        , ntpr_tube1 = '{83}'
        , ntpr_tube2 = '{84}'
        , ntpr_tube3 = '{85}'
        , ntpr_tubefeeding1 = '{86}'
        , ntpr_tubefeeding2 = '{87}'
        , ntpr_tubefeeding3 = '{88}'
        , ntpr_cprstart = '{89}'
        , ntpr_cprend = '{90}'
        , ntpr_oxygenkeep ='{91}' 
        , ntpr_oxygenout = '{92}'
        , ntpr_oxygen = '{93}'
        , ntpr_artificialkeep = '{94}'
        , ntpr_artificialout = '{95}'
        , ntpr_ekgstart = '{96}'
        , ntpr_ekgend = '{97}'
        , ntpr_ekgspo2 = '{98}'
        , ntpr_tintubation = '{99}' 
        , ntpr_tintubation2 = '{100}' 
        , ntpr_tintubation3 = '{101}' 
        , ntpr_tintubation4 = '{102}' 
        , ntpr_lintubation1 = '{103}' 
        , ntpr_lintubation2 = '{104}' 
        , ntpr_lintubation3 = '{105}' 
        , ntpr_lintubation4 = '{106}' 
        , ntpr_cintubation1 = '{107}' 
        , ntpr_cintubation2 = '{108}' 
        , ntpr_cintubation3 = '{109}' 
        , ntpr_cintubation4 = '{110}' 
        , ntpr_foley1 = '{111}' 
        , ntpr_foley2 = '{112}' 
        , ntpr_foley3 = '{113}' 
        , ntpr_foley4 = '{114}' 
        , ntpr_oxygen1 = '{115}' 
        , ntpr_oxygen2 = '{116}' 
        , ntpr_oxygen3 = '{117}' 
        , ntpr_erorder1 = '{118}' 
        , ntpr_erorder2 = '{119}' 
        , ntpr_erorder3 = '{120}' 
        , ntpr_erorder4 = '{121}' 
        , ntpr_nursesign1 = '{122}' 
        , ntpr_nursesign2 = '{123}' 
        , ntpr_nursesign3 = '{124}' 
        , ntpr_username = '{125}' 
        , ntpr_etc1 = '{126}' 
        , ntpr_etc2 = '{127}' 
        , ntpr_etc3 = '{128}' 
        , ntpr_etc4 = '{129}' 
        , ntpr_etc5 = '{130}' 
          WHERE ntpr_auto = {131} ", args)
        ' Hands the composed statement to My_EXECUTE together with the form's DbConnection and
        ' WSREC.DBDir. No result or affected-row count is read back here, so this Sub itself
        ' cannot tell whether a row with that ntpr_auto existed.
        My_EXECUTE(DbConnection, sql, WSREC.DBDir)
    End Sub

End Class
