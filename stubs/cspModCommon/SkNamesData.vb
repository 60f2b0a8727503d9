' Stand-in for the maker's cspModCommon.SkNamesData: reads the names of the diagnosis codes (sknames) and makes a
' combo of them (the name shown, the code as the value).
Imports GrapeCity.Win.Spread.InputMan.CellType
Namespace cspModCommon
    Public Class SkNamesData
        ''' <summary>SELECT fields FROM sknames WHERE 1=1 where (the caller's own condition text).</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of SkNamesModel)
            Return DataRows.Load(Of SkNamesModel)("sknames", fields, where)
        End Function
        ''' <summary>The names in use on ymd (the newest of each code dated on or before it) that contain myung, in
        ''' Korean or English.</summary>
        Public Shared Function GetList_Search(ymd As String, myung As String, fields As String) As List(Of SkNamesModel)
            Return DataRows.Load(Of SkNamesModel)("sknames s", fields,
                "AND skn_ymd = (SELECT MAX(x.skn_ymd) FROM sknames x WHERE x.skn_code = s.skn_code AND x.skn_ymd <= @ymd) " &
                "AND (skn_kormyung LIKE @like OR skn_engmyung LIKE @like) ORDER BY skn_code, skn_ilyun",
                param:=New With {.ymd = If(ymd, ""), .like = "%" & Trim(If(myung, "")) & "%"})
        End Function
        ''' <summary>A combo cell of the names: shows the name (English with Setup84 "Y"), keeps the code.</summary>
        Public Shared Function GetComboCell_FromList(list As List(Of SkNamesModel)) As GcComboBoxCellType
            Dim ct As New GcComboBoxCellType With {.TextSubItemIndex = 0, .ValueSubItemIndex = 1, .DropDownMaxHeight = 600}
            ct.ListColumns.Add("명칭") : ct.ListColumns.Add("코드")
            Dim eng = UCase(Trim(modCommon.WSREC.Setup84)) = "Y"
            For Each m In list
                ct.Items.Add(New ListItemInfo(If(eng, m.engmyung, m.kormyung), m.code))
            Next
            Return ct
        End Function
    End Class
End Namespace
