' Holds one patient row for several list screens and converts it for display and storage. Each
' SetDataOf method fills the properties from the current row of a data reader. Every text column
' is joined with an empty string before Trim, so a DBNull becomes an empty string instead of
' failing. The date passed in becomes [Date] and is also the reference point for the age fields.
' The read-only properties derive their values from ItEtc3, Kwamok, [Date] and PoSusulDate.
' ToRecord copies the fields into a JdIbRecord, and Clone gives a shallow copy.
Imports cspModCommon

Public Class JdIbModel
    Public Property Auto As Integer
    Public Property Saup As String
    Public Property [Date] As String
    Public Property Weibgu As String
    Public Property Chart As String
    Public Property Suname As String
    Public Property Jinchal As String
    Public Property JinchalMyung As String
    Public Property Yuhyung As String
    Public Property Gender As String
    Public Property Age As String
    Public Property AgeInMonths As String
    Public Property AdmissionDate As String
    Public Property IbTime As String
    Public Property Teymd As String
    Public Property BsCode As String
    Public Property Boryu As String
    Public Property Pickup As String
    Public Property Acting As String
    Public Property ItEtc21 As String
    Public Property TaOrder As String
    Public Property ADL As String
    Public Property LtcGrade As String
    Public Property Gongsang As String
    Public Property Jongbl As String
    Public Property ConGubun As String
    Public Property Consult As String
    Public Property ConsultYmd As String
    Public Property ConsultEndYmd As String
    Public Property ConsultRequest As String
    Public Property Status As String
    Public Property ChEtc2 As String
    Public Property ChEtc4 As String
    Public Property ChEtc9 As String
    Public Property PUUser As String
    Public Property PUDate As String
    Public Property Jabo As String
    Public Property Kwase As String
    Public Property Check As String
    Public Property BirthDay As String
    Public Property Qualify As String
    Public Property JrAuto As Integer
    Public Property JrAddOrder As String
    Public Property JrEtc21 As String
    Public Property JrEtc22 As String
    ''' <summary>
    ''' None of the fill methods set these two arrays; ToRecord and Clone pass them on as
    ''' references, so every copy shares the same array.
    ''' </summary>
    Public Property JrEtc22ArrY As String()
    Public Property JrEtc22ArrH As String()
    Public Property JrEtc29 As String
    Public Property ItGubun As String
    Public Property ItAuto As Integer
    Public Property ItJumin As String
    Public Property ItFymd As String
    Public Property ItEtc3 As String
    Public Property ItEtc7 As String
    Public Property ItEtc8 As String
    Public Property IchAuto As Integer
    Public Property JsdChk As String
    Public Property JsdYmd As String
    Public Property JsdTime As String
    Public Property PsValue As String
    Public Property PState1 As String
    Public Property PState2 As String
    Public Property PState3 As String
    Public Property PState4 As String
    Public Property PState5 As String
    Public Property PState6 As String
    Public Property PState7 As String
    Public Property PState8 As String
    Public Property PState9 As String
    Public Property PState10 As String
    Public Property ToJinchal As String
    Public Property ToJinchalName As String
    Public Property FromYuhyung As String
    Public Property FromJinchal As String
    Public Property FromJinchalName As String
    Public Property ConAuto As Integer
    Public Property Time As String
    Public Property YkAuto As Integer
    Public Property Gubun As String
    Public Property Sayu As String
    Public Property SayuCode As String
    Public Property GumsaComplete As String
    Public Property Chojae As String
    Public Property Chojae1 As String
    Public Property Yewe As String
    Public Property GumJin As String
    Public Property ER As String
    Public Property Bohun As String
    Public Property Username As String
    Public Property JdTime As String
    Public Property JdRequest As String
    Public Property JdConsult As String
    ''' <summary>
    ''' Declared without an As clause, so its type is Object; it holds whatever
    ''' JdIbForm.IchEtc4ToArray returns for ChEtc4 and ChEtc9.
    ''' </summary>
    Public Property LdrgIndex
    ''' <summary>
    ''' List(Of String) is a reference type, so the record built by ToRecord and any Clone point at
    ''' this same list.
    ''' </summary>
    Public Property ListBunryu As List(Of String)
    Public Property Row As Integer
    Public Property IsLoaded As Boolean
    Public Property Np As String
    Public Property JdEtc15 As String
    Public Property JdEtc16 As String
    Public Property Ddnonftf As String
    Public Property Kwamok As String
    ''' <summary>
    ''' If this is never assigned it stays Date.MinValue, and PoSusulDays then counts days from the
    ''' earliest possible date.
    ''' </summary>
    Public Property PoSusulDate As Date
    Public Property ChGubun As String
    Public Property TeDaegi As String

    ''' <summary>
    ''' Takes characters 4 and 5 (1-based) of ItEtc3; for example, "ABCDEF" gives "DE", and any
    ''' value shorter than 4 characters gives "". SetDataOf퇴원리스트 and SetDataOfConsult do not assign
    ''' ItEtc3, so after those fills this reflects whatever was there before.
    ''' </summary>
    Public ReadOnly Property AdmissionType As String
        Get
            Return Mid(ItEtc3, 4, 2)
        End Get
    End Property

    ''' <summary>
    ''' Passes the two-character admission type to CsText.GetIbYuhyungText, which produces the text.
    ''' </summary>
    Public ReadOnly Property IbYuhyungText As String
        Get
            Return CsText.GetIbYuhyungText(AdmissionType)
        End Get
    End Property

    ''' <summary>
    ''' A string comparison, not a numeric one: "81" and "9" count as at or above "80", while "79"
    ''' and "8" do not. An empty Kwamok gives False.
    ''' </summary>
    Public ReadOnly Property Hanbang As Boolean
        Get
            Return (Kwamok >= "80")
        End Get
    End Property

    ''' <summary>
    ''' Parses [Date] through modCommon.getDate, with Date.MinValue as the fallback argument, and
    ''' subtracts PoSusulDate. TimeSpan.Days keeps only whole days, so if [Date] is three days and
    ''' some hours after PoSusulDate, the result is 3. An earlier [Date] gives a negative count.
    ''' </summary>
    Public ReadOnly Property PoSusulDays As Integer
        Get
            Dim days As Integer
            Dim dtm As Date
            dtm = modCommon.getDate([Date], Date.MinValue)
            days = (dtm - PoSusulDate).Days
            Return days
        End Get
    End Property

    ''' <summary>
    ''' Fills from a row of the outpatient/inpatient list query, and ymd becomes both [Date] and the
    ''' age reference date. The reader must expose every column named here, or the lookup throws.
    ''' it_auto has no empty-string guard, so a DBNull there fails the conversion to Integer. Any
    ''' exception from AgeSeek goes to the caller.
    ''' </summary>
    Public Sub SetDataOf진료입원리스트(dr As Data.IDataReader, ymd As String)
        Chart = Trim(dr("it_chart") & "")
        Saup = Trim(dr("ch_saup") & "")
        ChGubun = Trim(dr("ch_gubun") & "")
        Yuhyung = Trim(dr("ch_yuhyung") & "")
        Suname = Trim(dr("it_suname") & "")
        Gender = Trim(dr("it_sex") & "")
        Kwamok = Trim(dr("ch_kwamok") & "")
        ItEtc3 = Trim(dr("it_etc3") & "")
        ItEtc21 = Trim(dr("it_etc21") & "")
        Me.[Date] = ymd
        Me.IbTime = Trim(dr("it_ibtime") & "")
        Me.BirthDay = Trim(dr("it_birthday") & "")
        ' BirthDay must be assigned first, because AgeSeek reads it; Age and AgeInMonths are
        ' written back through ByRef.
        AgeSeek(ymd, Me.BirthDay, Age, AgeInMonths)
        ' BscodeJinchal packs two values: characters 1 to 9 are BsCode, and characters 10 to 11
        ' are a fallback Jinchal. For example, "ABCDEFGHI12" gives BsCode "ABCDEFGHI" and Jinchal
        ' "12".
        Dim fullBsCode As String = dr("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        ' The fallback applies only when Jinchal is blank. A Jinchal that is already set, whether
        ' from the reader in other fills or from an earlier fill of this object, is kept.
        If Trim(Me.Jinchal) = "" Then
            Me.Jinchal = Mid(fullBsCode, 10, 2)
        End If
        Me.AdmissionDate = Trim(dr("it_ibymd") & "")
        Me.ItFymd = Trim(dr("it_fymd") & "")
        Me.Teymd = Trim(dr("it_teymd") & "")
        Me.Gongsang = Trim(dr("it_gongsang") & "")
        Me.ItAuto = dr("it_auto")

        Me.ChEtc4 = Trim(dr("ch_etc4") & "")
        Me.ChEtc9 = Trim(dr("ch_etc9") & "")
        ' ChEtc4 and ChEtc9 must both be assigned before this call, since the index is built from
        ' them.
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Me.ItGubun = Trim(dr("it_gubun") & "")
        Me.Jabo = Trim(dr("ch_jabo") & "")
        Me.ChEtc2 = Trim(dr("ch_etc2") & "")
        Me.Kwase = Trim(dr("it_etc6") & "")

        Me.ItEtc7 = Trim(dr("it_etc7") & "")
        Me.ItEtc8 = Trim(dr("it_etc8") & "")
        Me.Np = Trim(dr("it_np") & "")
    End Sub

    ''' <summary>
    ''' Fills from a ward list row. Unlike the other fills, it catches a failed age calculation,
    ''' shows a message naming the chart and patient, and then keeps filling. Because property
    ''' arguments passed ByRef are copied back only on normal return, Age and AgeInMonths keep their
    ''' previous values when this happens. ChGubun is not read here.
    ''' </summary>
    Public Sub SetDataOf병동리스트(dr As Data.IDataReader, ymd As String)
        Chart = Trim(dr("it_chart") & "")
        Saup = Trim(dr("ch_saup") & "")
        Yuhyung = Trim(dr("ch_yuhyung") & "")
        Suname = Trim(dr("it_suname") & "")
        Gender = Trim(dr("it_sex") & "")
        Kwamok = Trim(dr("ch_kwamok") & "")
        ItEtc3 = Trim(dr("it_etc3") & "")
        ItEtc21 = Trim(dr("it_etc21") & "")
        Np = Trim(dr("it_np") & "")

        Me.[Date] = ymd
        Me.IbTime = Trim(dr("it_ibtime") & "")
        Me.BirthDay = Trim(dr("it_birthday") & "")
        Try
            AgeSeek(ymd, Me.BirthDay, Age, AgeInMonths)
        Catch ex As Exception
            modCommon.Msg(Chart & " " & Suname & "환자 생년월일을 확인해주세요!!", MessageBoxButtons.OK, 1, "")
        End Try

        Dim fullBsCode As String = dr("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        If Trim(Me.Jinchal) = "" Then
            Me.Jinchal = Mid(fullBsCode, 10, 2)
        End If
        Me.AdmissionDate = Trim(dr("it_ibymd") & "")
        Me.ItFymd = Trim(dr("it_fymd") & "")
        Me.Teymd = Trim(dr("it_teymd") & "")
        Me.Gongsang = Trim(dr("it_gongsang") & "")
        Me.ItAuto = dr("it_auto")

        Me.ChEtc4 = Trim(dr("ch_etc4") & "")
        Me.ChEtc9 = Trim(dr("ch_etc9") & "")
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Me.ItGubun = Trim(dr("it_gubun") & "")
        Me.Jabo = Trim(dr("ch_jabo") & "")
        Me.ChEtc2 = Trim(dr("ch_etc2") & "")
        Me.Kwase = Trim(dr("it_etc6") & "")

        Me.ItEtc7 = Trim(dr("it_etc7") & "")
        Me.ItEtc8 = Trim(dr("it_etc8") & "")
    End Sub

    ''' <summary>
    ''' Fills from a pickup/acting row, where the patient columns come from the jr_ prefix. Jinchal
    ''' is read from jr_jinchal first, so the BscodeJinchal fallback below fills it only when that
    ''' column is blank. ch_auto and it_auto are assigned directly, so a DBNull in either throws.
    ''' </summary>
    Public Sub SetDataOfPickupActing(dr As Data.IDataReader, ymd As String)
        Saup = Trim(dr("jr_saup") & "")
        Yuhyung = Trim(dr("jr_yuhyung") & "")
        Chart = Trim(dr("jr_chart") & "")
        Suname = Trim(dr("jr_suname") & "")
        Gender = Trim(dr("jr_sex") & "")
        Jinchal = Trim(dr("jr_jinchal") & "")
        IchAuto = dr("ch_auto")
        ChEtc2 = Trim(dr("ch_etc2") & "")
        ItEtc3 = Trim(dr("it_etc3") & "")
        ItEtc21 = Trim(dr("it_etc21") & "")
        Me.[Date] = ymd
        Me.IbTime = Trim(dr("it_ibtime") & "")
        Me.BirthDay = Trim(dr("it_birthday") & "")
        AgeSeek(ymd, Me.BirthDay, Age, AgeInMonths)
        Dim fullBsCode As String = dr("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        If Trim(Me.Jinchal) = "" Then
            Me.Jinchal = Mid(fullBsCode, 10, 2)
        End If
        Me.AdmissionDate = Trim(dr("it_ibymd") & "")
        Me.ItFymd = Trim(dr("it_fymd") & "")
        Me.Teymd = Trim(dr("it_teymd") & "")
        Me.Gongsang = Trim(dr("it_gongsang") & "")
        Me.ItAuto = dr("it_auto")

        Me.ChEtc4 = Trim(dr("ch_etc4") & "")
        Me.ChEtc9 = Trim(dr("ch_etc9") & "")
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Me.ItGubun = Trim(dr("it_gubun") & "")
        Me.Jabo = Trim(dr("ch_jabo") & "")
        Me.Kwase = Trim(dr("it_etc6") & "")

        Me.ItEtc7 = Trim(dr("it_etc7") & "")
        Me.ItEtc8 = Trim(dr("it_etc8") & "")
        Me.Np = Trim(dr("it_np") & "")

        ' ldldata holds ADL and the long-term care grade separated by ";". For example, "A;3"
        ' gives ADL "A" and LtcGrade "3". An empty value splits into one empty piece, so ADL
        ' becomes "" and LtcGrade keeps its previous value. Pieces after the second are ignored.
        Dim list = Split(Trim(dr("ldldata") & ""), ";")
        Me.ADL = list(0)

        If list.Length > 1 Then
            Me.LtcGrade = list(1)
        End If
    End Sub

    ''' <summary>
    ''' Fills from a discharge list row, with the chart taken from jsd_chart. ItEtc3 and Kwamok are
    ''' not read, so AdmissionType and Hanbang depend on earlier contents of this object.
    ''' </summary>
    Friend Sub SetDataOf퇴원리스트(dr As Data.IDataReader, ymd As String)
        Chart = Trim(dr("jsd_chart") & "")
        JsdChk = Trim(dr("jsd_chk") & "")
        JsdYmd = Trim(dr("jsd_ymd") & "")
        ' Keeps the first four characters after trimming; for example, "123045" becomes "1230",
        ' and a shorter value is kept whole.
        JsdTime = Left(Trim(dr("jsd_time") & ""), 4)
        Saup = Trim(dr("ch_saup") & "")
        Yuhyung = Trim(dr("ch_yuhyung") & "")
        Suname = Trim(dr("it_suname") & "")
        Gender = Trim(dr("it_sex") & "")
        ItEtc21 = Trim(dr("it_etc21") & "")
        Np = Trim(dr("it_np") & "")
        Me.[Date] = ymd
        Me.IbTime = Trim(dr("it_ibtime") & "")
        Me.BirthDay = Trim(dr("it_birthday") & "")
        AgeSeek(ymd, Me.BirthDay, Age, AgeInMonths)
        Dim fullBsCode As String = dr("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        If Trim(Me.Jinchal) = "" Then
            Me.Jinchal = Mid(fullBsCode, 10, 2)
        End If
        Me.AdmissionDate = Trim(dr("it_ibymd") & "")
        Me.ItFymd = Trim(dr("it_fymd") & "")
        Me.Teymd = Trim(dr("it_teymd") & "")
        Me.Gongsang = Trim(dr("it_gongsang") & "")
        Me.ItAuto = dr("it_auto")

        Me.ChEtc4 = Trim(dr("ch_etc4") & "")
        Me.ChEtc9 = Trim(dr("ch_etc9") & "")
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Me.ItGubun = Trim(dr("it_gubun") & "")
        Me.Jabo = Trim(dr("ch_jabo") & "")
        Me.ChEtc2 = Trim(dr("ch_etc2") & "")
        Me.Kwase = Trim(dr("it_etc6") & "")

        Me.ItEtc7 = Trim(dr("it_etc7") & "")
        Me.ItEtc8 = Trim(dr("it_etc8") & "")

        Dim list = Split(Trim(dr("ldldata") & ""), ";")
        Me.ADL = list(0)

        If list.Length > 1 Then
            Me.LtcGrade = list(1)
        End If
    End Sub

    ''' <summary>
    ''' Fills from a consultation row. It takes no date, so [Date] is not set and the age is used as
    ''' stored in con_nai rather than calculated. Jinchal is the target department and is mirrored
    ''' into ToJinchal. BsCode is still cut from BscodeJinchal, but there is no Jinchal fallback.
    ''' </summary>
    Public Sub SetDataOfConsult(dr As Data.IDataReader)
        Chart = Trim(dr("con_chart") & "")
        Suname = Trim(dr("con_suname") & "")
        Dim fullBsCode As String = dr("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        Gender = Trim(dr("con_sex") & "")
        Age = Trim(dr("con_nai") & "")
        AdmissionDate = Trim(dr("con_ibymd") & "")
        Yuhyung = Trim(dr("con_toyuhyung") & "")
        Jinchal = Trim(dr("con_tojinchal") & "")
        ToJinchal = Jinchal
        FromYuhyung = Trim(dr("con_fromyuhyung") & "")
        FromJinchal = Trim(dr("con_fromjinchal") & "")
        ConGubun = Trim(dr("con_gubun") & "")
        Teymd = Trim(dr("it_teymd") & "")
        Saup = Trim(dr("con_saup") & "")
        Weibgu = Trim(dr("con_weibgu") & "")
        ConAuto = dr("con_auto")
        ' These Integer properties receive trimmed text and rely on implicit conversion, so an
        ' empty or non-numeric value throws here.
        ItAuto = Trim(dr("it_auto") & "")
        IchAuto = Trim(dr("ch_auto") & "")

        Me.ChEtc4 = Trim(dr("ch_etc4") & "")
        Me.ChEtc9 = Trim(dr("ch_etc9") & "")
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Consult = Trim(dr("con_consult") & "")
        ConsultYmd = Trim(dr("con_ymd") & "")
        ConsultEndYmd = Trim(dr("con_endymd") & "")
        ConsultRequest = Trim(dr("con_request") & "")
    End Sub

    ''' <summary>
    ''' Fills from a DC list row and reads the same columns as SetDataOfPickupActing, including the
    ''' ldldata split into ADL and LtcGrade.
    ''' </summary>
    Public Sub SetDataOfDC리스트(dR As IDataReader, ymd As String)
        Saup = Trim(dR("jr_saup") & "")
        Yuhyung = Trim(dR("jr_yuhyung") & "")
        Chart = Trim(dR("jr_chart") & "")
        Suname = Trim(dR("jr_suname") & "")
        Gender = Trim(dR("jr_sex") & "")
        Jinchal = Trim(dR("jr_jinchal") & "")
        IchAuto = dR("ch_auto")
        ChEtc2 = Trim(dR("ch_etc2") & "")
        ItEtc3 = Trim(dR("it_etc3") & "")
        ItEtc21 = Trim(dR("it_etc21") & "")
        Me.[Date] = ymd
        Me.IbTime = Trim(dR("it_ibtime") & "")
        Me.BirthDay = Trim(dR("it_birthday") & "")
        AgeSeek(ymd, Me.BirthDay, Age, AgeInMonths)
        Dim fullBsCode As String = dR("BscodeJinchal") & ""
        Me.BsCode = Trim(Left(fullBsCode, 9))
        If Trim(Me.Jinchal) = "" Then
            Me.Jinchal = Mid(fullBsCode, 10, 2)
        End If
        Me.AdmissionDate = Trim(dR("it_ibymd") & "")
        Me.ItFymd = Trim(dR("it_fymd") & "")
        Me.Teymd = Trim(dR("it_teymd") & "")
        Me.Gongsang = Trim(dR("it_gongsang") & "")
        Me.ItAuto = dR("it_auto")

        Me.ChEtc4 = Trim(dR("ch_etc4") & "")
        Me.ChEtc9 = Trim(dR("ch_etc9") & "")
        Me.LdrgIndex = JdIbForm.IchEtc4ToArray(ChEtc4, ChEtc9)

        Me.ItGubun = Trim(dR("it_gubun") & "")
        Me.Jabo = Trim(dR("ch_jabo") & "")
        Me.Kwase = Trim(dR("it_etc6") & "")

        Me.ItEtc7 = Trim(dR("it_etc7") & "")
        Me.ItEtc8 = Trim(dR("it_etc8") & "")
        Me.Np = Trim(dR("it_np") & "")

        Dim list = Split(Trim(dR("ldldata") & ""), ";")
        Me.ADL = list(0)

        If list.Length > 1 Then
            Me.LtcGrade = list(1)
        End If
    End Sub

    ''' <summary>
    ''' modCommon.AgeCalculate returns text whose first three characters are the years and whose
    ''' remainder is the months. Val turns both parts into numbers before they are stored as
    ''' strings. If the first character equals 1, the years are left unpadded; otherwise they are
    ''' padded to width three. For example, "045007" gives Nai " 45" and Gaewol "7", while "102011"
    ''' gives Nai "102" and Gaewol "11".
    ''' </summary>
    Private Sub AgeSeek(ymd As String, BirthDay As String, ByRef Nai As String, ByRef Gaewol As String)
        Dim mAge As String = modCommon.AgeCalculate(ymd, BirthDay)
        ' Left(Left(mAge, 3), 1) is just the first character, which VB converts to a number to
        ' compare it with the Integer 1.
        If Left(Left(mAge, 3), 1) = 1 Then
            Nai = Val(Mid(mAge, 1, 3))
        Else
            Nai = Val(Mid(mAge, 1, 3))
            Nai = Nai.ToString().PadLeft(3, " ")
        End If
        Gaewol = Val(Mid(mAge, 4))
    End Sub

    ''' <summary>
    ''' Copies the fields one by one into a new JdIbRecord, renaming several on the way: [Date]
    ''' becomes Ymd, Gender becomes Sex, Age becomes Nai, AgeInMonths becomes Gaewol, and
    ''' AdmissionDate becomes Ibymd. Some properties are not carried over, among them ItEtc3, Np,
    ''' ChGubun, TeDaegi, PoSusulDate, JrEtc29, ConsultYmd, ConsultEndYmd, ConsultRequest and the
    ''' Jinchal name fields. Arrays, ListBunryu and LdrgIndex are assigned by reference, so the
    ''' record shares them with this model.
    ''' </summary>
    Friend Function ToRecord() As JdIbRecord

        ToRecord = New JdIbRecord With {
            .auto = Auto,
            .Saup = Saup,
            .Ymd = [Date],
            .Weibgu = Weibgu,
            .Chart = Chart,
            .Suname = Suname,
            .Jinchal = Jinchal,
            .JinchalMyung = JinchalMyung,
            .Yuhyung = Yuhyung,
            .Sex = Gender,
            .Nai = Age,
            .Gaewol = AgeInMonths,
            .Ibymd = AdmissionDate,
            .ibTime = IbTime,
            .Teymd = Teymd,
            .BsCode = BsCode,
            .Boryu = Boryu,
            .Pickup = Pickup,
            .Acting = Acting,
            .itEtc21 = ItEtc21,
            .TaOrder = TaOrder,
            .ADL = ADL,
            .LtcGrade = LtcGrade,
            .Gongsang = Gongsang,
            .Jongbl = Jongbl,
            .ConGubun = ConGubun,
            .Consult = Consult,
            .Status = Status,
            .chEtc2 = ChEtc2,
            .chEtc4 = ChEtc4,
            .chEtc9 = ChEtc9,
            .PUUser = PUUser,
            .PUDate = PUDate,
            .Jabo = Jabo,
            .Kwase = Kwase,
            .Check = Check,
            .BirthDay = BirthDay,
            .Qualify = Qualify,
            .JrAuto = JrAuto,
            .JrAddOrder = JrAddOrder,
            .JrEtc21 = JrEtc21,
            .JrEtc22 = JrEtc22,
            .JrEtc22ArrY = JrEtc22ArrY,
            .JrEtc22ArrH = JrEtc22ArrH,
            .itGubun = ItGubun,
            .itAuto = ItAuto,
            .itJumin = ItJumin,
            .itFymd = ItFymd,
            .itEtc7 = ItEtc7,
            .itEtc8 = ItEtc8,
            .ichAuto = IchAuto,
            .JsdChk = JsdChk,
            .jsdYmd = JsdYmd,
            .jsdTime = JsdTime,
            .psValue = PsValue,
            .pState1 = PState1,
            .pState2 = PState2,
            .pState3 = PState3,
            .pState4 = PState4,
            .pState5 = PState5,
            .pState6 = PState6,
            .pState7 = PState7,
            .pState8 = PState8,
            .pState9 = PState9,
            .pState10 = PState10,
            .ToJinchal = ToJinchal,
            .FromYuhyung = FromYuhyung,
            .FromJinchal = FromJinchal,
            .conAuto = ConAuto,
            .Time = Time,
            .ykAuto = YkAuto,
            .gubun = Gubun,
            .Sayu = Sayu,
            .SayuCode = SayuCode,
            .GumsaComplete = GumsaComplete,
            .Chojae = Chojae,
            .Chojae1 = Chojae1,
            .Yewe = Yewe,
            .GumJin = GumJin,
            .ER = ER,
            .Bohun = Bohun,
            .Username = Username,
            .jdTime = JdTime,
            .jdRequest = JdRequest,
            .jdConsult = JdConsult,
            .ldrgIndex = LdrgIndex,
            .ListBunryu = ListBunryu,
            .jdEtc15 = JdEtc15,
            .jdEtc16 = JdEtc16,
            .ddnonftf = Ddnonftf,
            .Kwamok = Kwamok,
            .Row = Row,
            .IsLoaded = IsLoaded
            }
    End Function

    ''' <summary>
    ''' 얇은 복사(Clone)한다.(객체 복사임. 참조 복사가 아님.)
    ''' </summary>
    Friend Function Clone() As JdIbModel
        ' MemberwiseClone copies each field's value, so strings and numbers are independent
        ' afterwards. JrEtc22ArrY, JrEtc22ArrH, ListBunryu and any reference held in LdrgIndex are
        ' shared, so changing their contents through one object shows in the other. The Object
        ' result is narrowed to JdIbModel implicitly.
        Clone = Me.MemberwiseClone
    End Function

End Class
