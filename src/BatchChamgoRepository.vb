Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.BaseListData
Imports cspModCommon.DoctorData
Imports cspVarSetup
Imports MySql.Data.MySqlClient

Public Class BatchChamgoRepository
    ''' <summary>
    ''' Builds the range from day 01 to the month's last day. For example, month 2 of a leap year
    ''' ends on day 29. Each returned row becomes one BatchChamgoModel.
    ''' </summary>
    Shared Function GetModels(year As Integer, month As Integer) As List(Of BatchChamgoModel)
        Dim startYmd = New Date(year, month, 1).ToString("yyyyMMdd")
        Dim endYmd = New Date(year, month, Date.DaysInMonth(year, month)).ToString("yyyyMMdd")

        Dim query As String
        ' A row is kept when its ch period overlaps the month: it starts on or before the month
        ' end, and its end is empty or on or after the month start. ch_jabo must also be below
        ' '1'. @bshdata is assigned in the select list, so both usf_bsh_conv calls read the same
        ' value.
        query = $"
SELECT it_chart, it_suname, it_sex, it_birthday, it_ibymd, 
       ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_etc4 ch_정액구분,
       @bshdata:=usf_bsh_latestdata(it_chart, ch_startymd, it_ibymd),
       usf_bsh_conv('jinchal', @bshdata) bsh_jinchal,
       usf_bsh_conv('bscode', @bshdata) bsh_bscode
FROM it
INNER JOIN ich
ON it_auto = ch_itauto
WHERE it_ibymd <= '{endYmd}'
AND ch_startymd <= '{endYmd}'
AND (ch_endymd = '' OR ch_endymd >= '{startYmd}')
AND ch_jabo < '1'
GROUP BY it_chart, ch_yuhyung, bsh_jinchal, ch_startymd
ORDER BY it_chart, ch_startymd, bsh_bscode "

        Dim fDoctor As New Find(DoctorFindType.PresentNParent)
        Using reader = modCommon.MyReader(DbConnection, query, WSREC.DBDir)
            Dim models As New List(Of BatchChamgoModel)
            While reader.Read()
                Dim model As BatchChamgoModel = New BatchChamgoModel(reader)
                ' The doctor name is resolved from the row's Jinchal code as of its StartYmd.
                model.JinchalMyung = fDoctor.GetDoctorModel(model.Jinchal, model.StartYmd).myung
                models.Add(model)
            End While

            Return models
        End Using
    End Function

End Class
