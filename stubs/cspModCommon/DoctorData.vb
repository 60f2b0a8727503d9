' Stand-in for the maker's cspModCommon.DoctorData: reads the doctor table: a doctor (진찰 code) valid on a date, its site (사업장) and whether that site is 한방.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class DoctorData
        ''' <summary>The WHERE text (after WHERE 1=1) for the doctor jinchal in office on ymd.</summary>
        Public Shared Function GetWhereSql_InDoctor(ymd As String, jinchal As String) As String
            Dim y = MySqlHelper.EscapeString(If(ymd, "")), j = MySqlHelper.EscapeString(If(jinchal, ""))
            Return $" AND doctor_code = '{j}' AND ((doctor_jungji = '' AND doctor_ymd <= '{y}') OR (doctor_jungji <> '' AND doctor_ymd <= '{y}' AND doctor_jungji >= '{y}')) ORDER BY doctor_ymd DESC "
        End Function
        Public Shared Function GetList(fields As String, where As String) As List(Of DoctorModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM doctor WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) ToModel(r)).ToList()
        End Function
        ''' <summary>The first doctor found (an empty model when none).</summary>
        Public Shared Function GetModel(fields As String, where As String) As DoctorModel
            Return If(GetList(fields, where).FirstOrDefault(), New DoctorModel)
        End Function
        Public Shared Function GetSaup(jinchal As String, ymd As String) As String
            Return GetModel("doctor_code, doctor_saup", GetWhereSql_InDoctor(ymd, jinchal)).saup
        End Function
        ''' <summary>True when the doctor's site is a 한방 site (its setup kSetup11 is "Y").</summary>
        Public Shared Function GetHanbang(jinchal As String, ymd As String) As Boolean
            Return Trim(modCommon.PatientSetupRecords(CInt(Val(GetSaup(jinchal, ymd)))).kSetup11) = "Y"
        End Function
        Friend Shared Function ToModel(r As DataRow) As DoctorModel
            Dim m As New DoctorModel
            ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
            If r.Table.Columns.Contains("doctor_code") Then m.jinchal = m.code
            Return m
        End Function

        ''' <summary>All doctors read once, then looked up by code and date.</summary>
        Public Class Find
            Implements IDisposable
            Private _fields As String = "*"
            Private _where As String = ""
            Private _rows As New List(Of (Row As DataRow, Model As DoctorModel))
            Public Sub New()
            End Sub
            ''' <summary>Reads the doctors at once: those in office today, or all of them (PresentNParent).</summary>
            Public Sub New(kind As DoctorFindType)
                SetList(If(kind = DoctorFindType.Present, GetWhereSql_Present(), ""))
            End Sub
            Private Shared Function GetWhereSql_Present() As String
                Dim y = Date.Today.ToString("yyyyMMdd")
                Return $" AND doctor_ymd <= '{y}' AND (doctor_jungji = '' OR doctor_jungji >= '{y}') "
            End Function
            Public Sub SetFromQuery(fields As String)
                _fields = fields
            End Sub
            ''' <summary>Reads the doctors (the where text narrows them).</summary>
            Public Sub SetData()
                Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {_fields} FROM doctor WHERE 1=1 {_where} ORDER BY doctor_code, doctor_ymd DESC", modCommon.WSREC.DBDir)
                _rows = dt.Rows.Cast(Of DataRow).Select(Function(r) (Row:=r, Model:=ToModel(r))).ToList()
            End Sub
            ''' <summary>Reads the doctors; where is extra WHERE text ("" for all).</summary>
            Public Sub SetList(where As String)
                _where = If(where, "")
                SetData()
            End Sub
            ''' <summary>The doctor jinchal in office on ymd (an empty model when none).</summary>
            Public Function GetModel(jinchal As String, ymd As Object) As DoctorModel
                Dim y = If(TypeOf ymd Is Date, CDate(ymd).ToString("yyyyMMdd"), CStr(If(ymd, "")))
                For Each d In _rows
                    If d.Model.code <> jinchal Then Continue For
                    Dim jungji = If(d.Row.Table.Columns.Contains("doctor_jungji"), CStr(If(IsDBNull(d.Row("doctor_jungji")), "", d.Row("doctor_jungji"))), "")
                    If d.Model.ymd <= y AndAlso (Trim(jungji) = "" OrElse jungji >= y) Then Return d.Model
                Next
                Return New DoctorModel
            End Function
            Public Function GetDoctorModel(jinchal As String, ymd As Object) As DoctorModel
                Return GetModel(jinchal, ymd)
            End Function
            Public Sub Clear()
                _rows.Clear()
            End Sub
            Public Sub Dispose() Implements IDisposable.Dispose
                Clear()
            End Sub
        End Class
    End Class
End Namespace
