' Loads the latest consent record for the current Chart dated on or before Ymd, or builds a
' default one from the patient model, and shows it on the form. firstSetting drives the flow:
' hccReadFromChart fills the shared hccR (and its sign record through hccsReadFromAuto),
' hccRecordSetting is the fallback, and dataDisplay pushes the result into the controls.
Option Explicit On

Imports cspModCommon
Imports cspModCommon.WjData
Imports FarPoint.Win.Spread
Imports cspModCommon.clsHerbsCarStructure

Partial Public Class frmHerbsCarConsent
    Inherits System.Windows.Forms.Form

    Public Function firstSetting() As Boolean
        Call TableCreate(modCommon.DbConnection, "", WSREC.DBDir, "herbscarconsent")
        Call TableCreate(modCommon.DbConnection, "", WSREC.DBDir, "herbscarconsentsign")

        ' When no stored record qualifies, hccR is replaced by a default record, so dataDisplay
        ' always gets a filled record.
        If hccReadFromChart(hccR, Chart, Ymd) = False Then
            hccR = hccRecordSetting()
        End If

        Call dataDisplay(hccR)

        Return True
    End Function

    Private Function hccReadFromChart(ByRef ohccR As herbsCarConsentRecord, ByVal Chart As String, ByVal Ymd As String) As Boolean
        ohccR.Initialize()
        ' Backslashes are doubled before quotes, so a quote becomes '' without affecting the added
        ' backslashes. Rows with hcc_dc = '1' are excluded, and the descending order makes row 0
        ' the latest date not after Ymd.
        Dim strSQL As String = " SELECT * FROM herbscarconsent 
      WHERE hcc_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "'
      AND hcc_ymd <= '" & Replace(Replace(Ymd, "\", "\\"), "'", "''") & "'       
      AND hcc_dc <> '1'
      ORDER BY hcc_ymd DESC "
        Dim dt As DataTable = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            Return False
        End If
        ohccR.readFromDr(dt.Rows(0))
        ' The result of the sign lookup is ignored, so a missing sign row still returns True, with
        ' hccsR only initialized.
        Call hccsReadFromAuto(ohccR.hccsR, ohccR.Auto)
        dt.Dispose() : dt = Nothing
        Return True
    End Function

    Private Function hccsReadFromAuto(ByRef ohccsR As herbsCarConsentSignRecord, ByVal hccAuto As Double) As Boolean
        ohccsR.Initialize()

        Dim strSQL As String = " SELECT * FROM herbscarconsentsign 
      WHERE hccs_hccauto = " & hccAuto & " "
        Dim dt As DataTable = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            Return False
        End If
        ohccsR.readFromDr(dt.Rows(0))
        dt.Dispose() : dt = Nothing
        Return True
    End Function

    Private Function hccRecordSetting() As herbsCarConsentRecord
        Dim NewR As herbsCarConsentRecord = Nothing
        Dim ptR As WjModel = GetModel(Chart, " * ", Nothing, False)

        NewR.Initialize()
        NewR.Ymd = Ymd
        NewR.Chart = Chart

        NewR.Suname = ptR.suname
        NewR.birthDay = ptR.birthday
        ' Val reads only the leading digits of the first three characters, so a result starting
        ' "12" gives 12.
        NewR.Age = Val(Strings.Left(AgeCalculate(NewR.Ymd, NewR.birthDay), 3))

        ' hptel is preferred; tel is used only when hptel is blank or only spaces.
        NewR.Tel = ptR.hptel
        If Trim(NewR.Tel) = "" Then
            NewR.Tel = ptR.tel
        End If

        ' All four consents start as "0", which dataDisplay shows as the not-agreed options.
        NewR.개인정보동의 = "0"
        NewR.민감정보동의 = "0"
        NewR.개인정보제3자제공동의 = "0"
        NewR.민감정보제3자제공동의 = "0"

        ' An age of 13 gives "1" and an age of 14 gives "0".
        NewR.Under14 = IIf(Val(NewR.Age) < 14, "1", "0")
        NewR.guardName = ""
        NewR.guardTel = ""
        NewR.법정대리인동의 = ""

        NewR.Relation = "본인"
        NewR.Name = NewR.Suname
        NewR.Status = "0"

        Return NewR
    End Function

    Private Sub dataDisplay(ohccR As herbsCarConsentRecord)

        btnCancel.Enabled = IIf(ohccR.Auto > 0, True, False)

        ' Any trimmed value other than "1", including empty, selects the not-agreed option.
        If Trim(ohccR.개인정보동의) = "1" Then
            opt개인정보_동의.Checked = True
        Else
            opt개인정보_동의않음.Checked = True
        End If

        If Trim(ohccR.민감정보동의) = "1" Then
            opt민감정보_동의.Checked = True
        Else
            opt민감정보_동의않음.Checked = True
        End If

        If Trim(ohccR.개인정보제3자제공동의) = "1" Then
            opt개인정보제3자제공_동의.Checked = True
        Else
            opt개인정보제3자제공_동의않음.Checked = True
        End If

        If Trim(ohccR.민감정보제3자제공동의) = "1" Then
            opt민감정보제3자제공_동의.Checked = True
        Else
            opt민감정보제3자제공_동의않음.Checked = True
        End If

        ' The group is disabled first and enabled again only for Under14 = "1". Otherwise the
        ' guardian controls are left unchanged.
        grpUnder14.Enabled = False

        If Trim(ohccR.Under14) = "1" Then
            grpUnder14.Enabled = True

            txtGuardName.Text = ohccR.guardName
            txtGuardTel.Text = ohccR.guardTel

            If Trim(ohccR.법정대리인동의) = "1" Then
                opt법정대리인_동의.Checked = True
            Else
                opt법정대리인_동의않음.Checked = True
            End If
        End If

        txtRelation.Text = ohccR.Relation
        txtName.Text = ohccR.Name

        ' Only type "2" also loads the stored signature image. Unknown values fall back to
        ' optSign0.
        Select Case Trim(ohccR.signType)
            Case "1"
                optSign1.Checked = True
            Case "2"
                optSign2.Checked = True
                imgSign.Image = ohccR.hccsR.Sign
            Case Else
                optSign0.Checked = True
        End Select

        Call spreadDisplay(ohccR)
    End Sub

End Class
