' Stand-in for the maker's cspModCommon.BesikListModel: a day of a patient's 식이 (meal) list: per meal kind (b, l, d, k) the diet, the guardian's diet, calories, memo and checks.
Namespace cspModCommon
    Public Class BesikListModel
        Public Property auto As Long
        Public Property chart As String = ""
        Public Property ymd As String = ""
        Public Property yh As String = ""
        Public Property ycheck As String = ""
        Public Property ymemo As String = ""
        Public Property yuser As String = ""
        Public Property hasData As Boolean
        Public Property gubun As Dictionary(Of String, String)
        Public Property bgubun As Dictionary(Of String, String)
        Public Property name As Dictionary(Of String, String)
        Public Property bname As Dictionary(Of String, String)
        Public Property calory As Dictionary(Of String, String)
        Public Property memo As Dictionary(Of String, String)
        Public Property chk As Dictionary(Of String, String)
        Public Property changed As Dictionary(Of String, String)
        Public Shared ReadOnly Kinds As String() = {"b", "l", "d", "k"}
        Public Sub New()
            Init()
        End Sub
        ''' <summary>Empties every meal entry (b, l, d, k).</summary>
        Public Sub Init()
            Dim mk = Function() Kinds.ToDictionary(Function(k) k, Function(k) "")
            gubun = mk() : bgubun = mk() : name = mk() : bname = mk() : calory = mk() : memo = mk() : chk = mk()
            changed = New Dictionary(Of String, String)
        End Sub
        ''' <summary>Fills the model from a besiklist row (bl_auto, bl_chart, bl_ymd, bl_yh, bl_ycheck..., bl_{k}_gubun...).</summary>
        Public Sub Fill(row As IDataRecord)
            Dim v = Function(n As String) As String
                        For i = 0 To row.FieldCount - 1
                            If String.Equals(row.GetName(i), n, StringComparison.OrdinalIgnoreCase) Then Return If(row.IsDBNull(i), "", CStr(row(i)))
                        Next
                        Return ""
                    End Function
            auto = CLng(Val(v("bl_auto"))) : chart = v("bl_chart") : ymd = v("bl_ymd") : yh = v("bl_yh")
            ycheck = v("bl_ycheck") : ymemo = v("bl_ymemo") : yuser = v("bl_yuser") : hasData = True
            For Each k In Kinds
                gubun(k) = v($"bl_{k}_gubun") : bgubun(k) = v($"bl_{k}_bgubun") : name(k) = v($"bl_{k}_name") : bname(k) = v($"bl_{k}_bname")
                calory(k) = v($"bl_{k}_calory") : memo(k) = v($"bl_{k}_memo") : chk(k) = v($"bl_{k}_chk")
            Next
        End Sub
    End Class
End Namespace
