' Stand-in for the maker's cspModCommon.modCommon module (second part): the message, text, date,
' number and plug-in helpers that the screens call.
Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The settings tree of the baselist table (read on first use).</summary>
        Public ReadOnly Property BaseListR As BaseListRecord
            Get
                If _baseList Is Nothing Then _baseList = BaseListRecord.Load()
                Return _baseList
            End Get
        End Property
        Private _baseList As BaseListRecord

        ''' <summary>Setup records of each business site (사업장), indexed by site number.</summary>
        Public PatientSetupRecords As PatientSetupRecord() = Enumerable.Range(0, 10).Select(Function(i) New PatientSetupRecord).ToArray()
        ''' <summary>The program's folder, handed to plug-ins.</summary>
        Public BasePath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        Public APPPATH As String = BasePath
        Public USERNAME As String = ""
        Public COMNAME As String = Environment.MachineName
        ''' <summary>The plug-ins reached by name (Ref.CspSeek.MediInfo...).</summary>
        Public ReadOnly Ref As New PluginRefs

        Public Class XXXXParseType
            ' holds no members here
        End Class

        ' ---- messages
        Public Function Msg(text As Object, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 1, Optional caption As String = "") As DialogResult
            Dim ic = If(icon = 2, MessageBoxIcon.Warning, If(icon = 3, MessageBoxIcon.Error, If(icon = 4, MessageBoxIcon.Question, MessageBoxIcon.Information)))
            Return MessageBox.Show(CStr(If(text, "")), caption, buttons, ic)
        End Function

        ''' <summary>A box with three named buttons; returns 1, 2 or 3 for the button pressed (0 when closed).</summary>
        Public Function MyMsg(text As String, b1 As String, b2 As String, b3 As String, Optional defaultButton As Integer = 1, Optional caption As String = "") As Integer
            Using f As New Form With {.Text = caption, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                      .MinimizeBox = False, .MaximizeBox = False, .ClientSize = New Size(420, 170)}
                f.Controls.Add(New Label With {.Text = text, .Location = New Point(12, 12), .Size = New Size(396, 110)})
                Dim answer = 0
                Dim names = {b1, b2, b3}
                For i = 0 To 2
                    If names(i) = "" Then Continue For
                    Dim n = i + 1
                    Dim b As New Button With {.Text = names(i), .Location = New Point(110 + i * 100, 132), .Size = New Size(92, 28)}
                    AddHandler b.Click, Sub()
                                              answer = n
                                              f.Close()
                                          End Sub
                    f.Controls.Add(b)
                    If n = defaultButton Then f.AcceptButton = b
                Next
                f.ShowDialog()
                Return answer
            End Using
        End Function

        ' ---- Korean input mode: nothing to switch here, the calls are kept harmless.
        Public Sub HanOn(ctl As Object)
        End Sub
        Public Sub HanOff(ctl As Object)
        End Sub

        Public Sub TxtSelectALL(ParamArray ctls As Object())
            For Each c In ctls
                If TypeOf c Is Object() Then TxtSelectALL(CType(c, Object())) : Continue For
                Dim tb = TryCast(c, Control)
                If tb Is Nothing Then Continue For
                AddHandler tb.Enter, Sub() tb.BeginInvoke(New Action(Sub() CallByName(tb, "SelectAll", CallType.Method)))
            Next
        End Sub

        ' ---- SQL text
        ''' <summary>Escapes a value for a hand-built SQL string literal.</summary>
        Public Function SqlStr(value As Object, Optional mode As Integer = 0) As String
            Return MySqlHelper.EscapeString(If(value Is Nothing OrElse IsDBNull(value), "", CStr(value)))
        End Function
        Public Function SqlString(value As Object) As String
            Return SqlStr(value)
        End Function
        ''' <summary>Trims a value and drops the quote characters that would break a hand-built SQL string.</summary>
        Public Function GetStr(value As Object, Optional mode As Integer = 0) As String
            Return Trim(ReadString(value)).Replace("'", "").Replace("\", "")
        End Function
        Public Function GetStrNew(value As Object, Optional mode As Integer = 0) As String
            Return GetStr(value, mode)
        End Function
        ''' <summary>SQL for a stored value: no encryption here, the value goes as a plain literal.</summary>
        Public Function Encryptsql(value As Object) As String
            Return "'" & SqlStr(value) & "'"
        End Function
        ''' <summary>SQL reading a stored column (plain here) under the alias given.</summary>
        Public Function Decryptsql(column As String, Optional [alias] As String = "") As String
            Return column & If([alias] = "", "", " AS " & [alias])
        End Function

        ' ---- text and numbers
        Public Function ReadString(value As Object) As String
            Return If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
        End Function
        Public Function ReadString_DataRow(value As Object) As String
            Return ReadString(value)
        End Function
        ''' <summary>The element at index, or the type's default when the array is short.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function [Get](Of T)(items As IList(Of T), index As Integer) As T
            If items Is Nothing OrElse index < 0 OrElse index >= items.Count Then Return Nothing
            Return items(index)
        End Function
        Public Function [Get](items As String(), index As Integer) As String
            If items Is Nothing OrElse index < 0 OrElse index >= items.Length Then Return ""
            Return items(index)
        End Function
        Public Function Clamp(Of T As IComparable(Of T))(value As T, min As T, max As T) As T
            If value.CompareTo(min) < 0 Then Return min
            If value.CompareTo(max) > 0 Then Return max
            Return value
        End Function
        ''' <summary>The digits of a value as a number (0 when none).</summary>
        Public Function myVal(value As Object) As Double
            Return Val(ReadString(value))
        End Function
        ''' <summary>A code typed without its leading zeros comes back trimmed; other text as typed.</summary>
        Public Function NumFormat(value As Object) As String
            Return Trim(ReadString(value))
        End Function
        Public Function GetOnlyNumber(value As Object) As String
            Return New String(ReadString(value).Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function
        ''' <summary>Rounds to digits places: up when roundUp, down when the mode is "-", else half away from zero.</summary>
        Public Function Round(value As Double, digits As Integer, Optional roundUp As Boolean = False, Optional mode As String = "") As Double
            Dim f = Math.Pow(10, digits)
            If roundUp OrElse mode = "+" Then Return Math.Ceiling(Math.Round(value * f, 6)) / f
            If mode = "-" Then Return Math.Floor(Math.Round(value * f, 6)) / f
            Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
        End Function
        Public Function RoundD(value As Double, Optional digits As Integer = 4, Optional roundUp As Boolean = False, Optional mode As String = "") As Double
            Return Round(value, digits, roundUp, mode)
        End Function
        ''' <summary>Puts the digits of value into a mask of 0s: sFormat("20240131", "0000-00-00").</summary>
        Public Function sFormat(value As Object, mask As String) As String
            Dim s = ReadString(value).Trim()
            If s = "" Then Return ""
            Dim digits = GetOnlyNumber(s)
            If digits = "" Then Return s
            Dim sb As New Text.StringBuilder, k = 0
            For Each m In mask
                If m = "0"c OrElse m = "#"c Then
                    If k >= digits.Length Then Exit For
                    sb.Append(digits(k)) : k += 1
                Else
                    If k >= digits.Length Then Exit For
                    sb.Append(m)
                End If
            Next
            Return sb.ToString()
        End Function
        ''' <summary>Left part of s that fits n bytes of the Korean code page (Hangul counts two).</summary>
        Public Function HLeft(s As Object, n As Integer, Optional pad As Boolean = False) As String
            Dim t = ReadString(s), w = 0, sb As New Text.StringBuilder
            For Each c In t
                Dim cw = If(AscW(c) > 127, 2, 1)
                If w + cw > n Then Exit For
                sb.Append(c) : w += cw
            Next
            If pad Then sb.Append(" "c, n - w)
            Return sb.ToString()
        End Function
        ''' <summary>A ward/room code shown as the callers list it: mode 1 drops the leading zeros of each part.</summary>
        Public Function Bstrim(code As Object, Optional mode As Integer = 0) As String
            Dim s = Trim(ReadString(code))
            If mode = 1 AndAlso s <> "" Then s = String.Join("-", s.Split("-"c).Select(Function(p) If(p.TrimStart("0"c) = "", p, p.TrimStart("0"c))))
            Return s
        End Function
        Public Function isKorean(s As Object) As Boolean
            Return ReadString(s).Any(Function(c) c >= "가"c AndAlso c <= "힣"c)
        End Function

        ' ---- dates and times
        ''' <summary>"yyyyMMdd..." → "yyyy-MM-dd".</summary>
        Public Function Dtrim(value As Object) As String
            Dim s = GetOnlyNumber(value)
            If s.Length < 8 Then Return ReadString(value).Trim()
            Return s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6, 2)
        End Function
        ''' <summary>"HHmm..." → "HH:mm".</summary>
        Public Function Ttrim(value As Object) As String
            Dim s = GetOnlyNumber(value)
            If s.Length < 4 Then Return ReadString(value).Trim()
            Return s.Substring(0, 2) & ":" & s.Substring(2, 2)
        End Function
        ''' <summary>A date typed with separators ("2024-01-31", "2024.01.31") → "20240131".</summary>
        Public Function Mtrim(value As Object) As String
            Return GetOnlyNumber(value)
        End Function
        ''' <summary>Parses "yyyyMMdd[HHmm[ss]]" (or any date text); fallback when it is not a date.</summary>
        Public Function getDate(value As Object, Optional fallback As Date = Nothing) As Date
            If TypeOf value Is Date Then Return CDate(value)
            Dim s = GetOnlyNumber(value), d As Date
            Dim fmts = {"yyyyMMddHHmmss", "yyyyMMddHHmm", "yyyyMMdd", "HHmmss", "HHmm"}
            For Each f In fmts
                If s.Length = f.Length AndAlso Date.TryParseExact(s, f, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Next
            If Date.TryParse(ReadString(value), d) Then Return d
            Return fallback
        End Function
        ''' <summary>The database server's time as yyyyMMddHHmmss.</summary>
        Public Function ServerTimeSeek() As String
            Return CStr(My_SELECT(DbConnection, "SELECT DATE_FORMAT(NOW(), '%Y%m%d%H%i%s')").Rows(0)(0))
        End Function
        ''' <summary>Age at ymd of one born on birth (yyyyMMdd): "N세" (with months under 1 year).</summary>
        Public Function AgeCalculate(ymd As Object, birth As Object) As String
            Dim d = getDate(ymd, Date.Today), b = getDate(birth, Date.MinValue)
            If b = Date.MinValue Then Return ""
            Dim y = d.Year - b.Year
            If d.Month < b.Month OrElse (d.Month = b.Month AndAlso d.Day < b.Day) Then y -= 1
            If y >= 1 Then Return $"{y:000}세"
            Dim m = (d.Year - b.Year) * 12 + d.Month - b.Month - If(d.Day < b.Day, 1, 0)
            Return $"000세 {Math.Max(m, 0)}개월"
        End Function
        ''' <summary>Sex from a resident number: "M" or "F" (the 7th digit).</summary>
        Public Function sexSeek(jumin As Object) As String
            Dim s = GetOnlyNumber(jumin)
            If s.Length < 7 Then Return ""
            Return If("13579".Contains(s(6)), "M", "F")
        End Function

        ' ---- images and bytes
        Public Function Hex_To_Bytes(hex As Object) As Byte()
            Dim s = ReadString(hex).Trim()
            Dim b(s.Length \ 2 - 1) As Byte
            For i = 0 To b.Length - 1
                b(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
            Next
            Return b
        End Function
        Public Function ImgLoad(data As Object) As Image
            Dim b = TryCast(data, Byte())
            If b Is Nothing OrElse b.Length = 0 Then Return Nothing
            Using ms As New MemoryStream(b)
                Return New Bitmap(Image.FromStream(ms))
            End Using
        End Function
        ''' <summary>Inflates bytes stored compressed (GZip).</summary>
        Public Function DecompressByte_FromByte(data As Object) As Byte()
            Dim b = TryCast(data, Byte())
            If b Is Nothing Then Return Nothing
            Using src As New MemoryStream(b), gz As New IO.Compression.GZipStream(src, IO.Compression.CompressionMode.Decompress), dst As New MemoryStream
                gz.CopyTo(dst)
                Return dst.ToArray()
            End Using
        End Function
        Public Function CompressByte(data As Byte()) As Byte()
            Using dst As New MemoryStream
                Using gz As New IO.Compression.GZipStream(dst, IO.Compression.CompressionMode.Compress)
                    gz.Write(data, 0, data.Length)
                End Using
                Return dst.ToArray()
            End Using
        End Function

        ' ---- plug-ins
        ''' <summary>Creates class className of the plug-in file beside the program (or of a loaded assembly that has it).</summary>
        Public Function DllReflection(fileName As String, className As String, ParamArray args As Object()) As Object
            Dim t = FindPluginType(fileName, className)
            If t Is Nothing Then Throw New FileNotFoundException($"Plug-in {fileName} ({className}) not found.", fileName)
            If args IsNot Nothing AndAlso args.Length = 1 AndAlso TypeOf args(0) Is Object() Then args = CType(args(0), Object())
            Return Activator.CreateInstance(t, args)
        End Function
        Public Function DllRef(fileName As String, className As String, ParamArray args As Object()) As Object
            Return DllReflection(fileName, className, args)
        End Function
        Private Function FindPluginType(fileName As String, className As String) As Type
            Dim entry = If(Assembly.GetEntryAssembly()?.Location, "")
            Dim dir = If(entry <> "", Path.GetDirectoryName(entry), BasePath)
            Dim file = Path.Combine(dir, fileName)
            Dim asms As New List(Of Assembly)
            If IO.File.Exists(file) Then
                Try
                    asms.Add(Assembly.LoadFrom(file))
                Catch ex As BadImageFormatException
                End Try
            End If
            asms.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            ' A class of the file's own namespace (cspSeek, pelnodexSeek...) comes first, then any class of that name.
            Dim ns = Path.GetFileNameWithoutExtension(fileName)
            Dim found = asms.SelectMany(AddressOf SafeTypes).Where(Function(x) x.Name = className OrElse x.FullName = className).ToList()
            Return If(found.FirstOrDefault(Function(x) x.Namespace = ns), found.FirstOrDefault())
        End Function
        Private Function SafeTypes(a As Assembly) As IEnumerable(Of Type)
            Try
                Return a.GetTypes()
            Catch ex As ReflectionTypeLoadException
                Return ex.Types.Where(Function(x) x IsNot Nothing)
            End Try
        End Function
    End Module

End Namespace
