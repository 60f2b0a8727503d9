' Stand-in for the maker's cspModCommon.clsHerbsCarStructure: the 첩약 건강보험 동의서 (herbs-car consent) records, read from the herbscarconsent and herbscarconsentsign tables.
Namespace cspModCommon
    Public Class clsHerbsCarStructure
        ''' <summary>The value of column prefix_name of the row ("" when absent or null).</summary>
        Protected Shared Function Col(dr As DataRow, name As String) As String
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains(name) OrElse IsDBNull(dr(name)) Then Return ""
            Return CStr(dr(name))
        End Function
        Protected Shared Function ColImage(dr As DataRow, name As String) As Image
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains(name) Then Return Nothing
            Dim b = TryCast(dr(name), Byte())
            ' Signatures are stored compressed (modCommon.CompressByte).
            If b IsNot Nothing AndAlso b.Length > 2 AndAlso b(0) = &H1F AndAlso b(1) = &H8B Then b = modCommon.DecompressByte_FromByte(b)
            Return modCommon.ImgLoad(b)
        End Function

        Public Structure herbsCarConsentRecord
            Public Auto As Double
            Public Chart, Ymd, Suname, birthDay, Age, Tel, Name, Relation, guardName, guardTel, Under14, Status, signType, inDate As String
            Public 개인정보동의, 민감정보동의, 개인정보제3자제공동의, 민감정보제3자제공동의, 법정대리인동의 As String
            Public hccsR As herbsCarConsentSignRecord
            Public Sub Initialize()
                Auto = 0
                Chart = "" : Ymd = "" : Suname = "" : birthDay = "" : Age = "" : Tel = "" : Name = "" : Relation = "" : guardName = "" : guardTel = ""
                Under14 = "" : Status = "" : signType = "" : inDate = ""
                개인정보동의 = "" : 민감정보동의 = "" : 개인정보제3자제공동의 = "" : 민감정보제3자제공동의 = "" : 법정대리인동의 = ""
                hccsR.Initialize()
            End Sub
            ''' <summary>Fills the record from a herbscarconsent row (hcc_ columns).</summary>
            Public Sub readFromDr(dr As DataRow)
                Auto = Val(Col(dr, "hcc_auto"))
                Chart = Col(dr, "hcc_chart") : Ymd = Col(dr, "hcc_ymd") : Suname = Col(dr, "hcc_suname") : birthDay = Col(dr, "hcc_birthday")
                Age = Col(dr, "hcc_age") : Tel = Col(dr, "hcc_tel") : Name = Col(dr, "hcc_name") : Relation = Col(dr, "hcc_relation")
                guardName = Col(dr, "hcc_guardname") : guardTel = Col(dr, "hcc_guardtel") : Under14 = Col(dr, "hcc_under14")
                Status = Col(dr, "hcc_status") : signType = Col(dr, "hcc_signtype") : inDate = Col(dr, "hcc_indate")
                개인정보동의 = Col(dr, "hcc_개인정보동의") : 민감정보동의 = Col(dr, "hcc_민감정보동의")
                개인정보제3자제공동의 = Col(dr, "hcc_개인정보제3자제공동의") : 민감정보제3자제공동의 = Col(dr, "hcc_민감정보제3자제공동의")
                법정대리인동의 = Col(dr, "hcc_법정대리인동의")
            End Sub
        End Structure

        Public Structure herbsCarConsentSignRecord
            Public Auto, hccAuto As Double
            Public Sign, guardSign As Image
            ''' <summary>The compressed signatures as saved.</summary>
            Public signBuf, guardSignBuf As Byte()
            Public Sub Initialize()
                Auto = 0 : hccAuto = 0 : Sign = Nothing : guardSign = Nothing : signBuf = Nothing : guardSignBuf = Nothing
            End Sub
            ''' <summary>Fills the record from a herbscarconsentsign row (hccs_ columns).</summary>
            Public Sub readFromDr(dr As DataRow)
                Auto = Val(Col(dr, "hccs_auto")) : hccAuto = Val(Col(dr, "hccs_hccauto"))
                Sign = ColImage(dr, "hccs_sign") : guardSign = ColImage(dr, "hccs_guardsign")
                signBuf = TryCast(dr("hccs_sign"), Byte()) : guardSignBuf = TryCast(dr("hccs_guardsign"), Byte())
            End Sub
        End Structure
    End Class
End Namespace
