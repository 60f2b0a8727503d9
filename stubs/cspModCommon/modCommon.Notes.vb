' Stand-in for the maker's cspModCommon.modCommon module (the doctor-note part): doctor names and business of a
' doctor code on a day, the phrase shortcuts (cc table) typed into the notes
' and the rich text pasted into them.
Imports System.Text.RegularExpressions

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>The name of the user of that id ("" when none).</summary>
        Public Function userNameSeek(id As String) As String
            Return Trim(ReadString(DpQueryFirst(Of String)(DbConnection, "SELECT user_name FROM member WHERE user_id = @id",
                                                            New With {.id = If(id, "")}, WSREC.DBDir)))
        End Function

        ''' <summary>The name of the doctor code in office on ymd (the latest start on or before it); realJinchal gets
        ''' the code found ("" when none).</summary>
        Public Function doctorNameSeek(jinchal As Object, Optional ymd As Object = "", Optional ByRef realJinchal As String = "") As String
            Dim d = DoctorOnDay(jinchal, ymd)
            realJinchal = If(d Is Nothing, "", Trim(ReadString(d("doctor_code"))))
            Return If(d Is Nothing, "", Trim(ReadString(d("doctor_myung"))))
        End Function

        ''' <summary>The business (doctor_saup) of the doctor code in office on ymd; jcode gets its department
        ''' (doctor_kwamok, "80" and up for oriental medicine).</summary>
        Public Function DoctorSaupSeek3(jinchal As Object, Optional ymd As Object = "", Optional ByRef jcode As String = Nothing) As String
            Dim d = DoctorOnDay(jinchal, ymd)
            jcode = If(d Is Nothing, Nothing, Trim(ReadString(d("doctor_kwamok"))))
            Return If(d Is Nothing, "", Trim(ReadString(d("doctor_saup"))))
        End Function

        Private Function DoctorOnDay(jinchal As Object, ymd As Object) As IDictionary(Of String, Object)
            Dim code = Trim(ReadString(jinchal))
            If code = "" OrElse DbConnection Is Nothing Then Return Nothing
            Dim day = Trim(ReadString(ymd))
            If day = "" Then day = Now.ToString("yyyyMMdd")
            Return DpQueryFirst(Of Object)(DbConnection, "SELECT doctor_code, doctor_myung, doctor_saup, doctor_kwamok FROM doctor " &
                "WHERE doctor_code = @code AND doctor_ymd <= @day AND (doctor_jungji = '' OR doctor_jungji >= @day) ORDER BY doctor_ymd DESC LIMIT 1",
                New With {code, day}, WSREC.DBDir)
        End Function

        ''' <summary>The phrase (cc_myung) of the shortcut code of kind gubun ("" when none); with ownFirst a phrase of
        ''' the signed-in user wins over a shared one.</summary>
        Public Function ccSeek(gubun As String, code As String, Optional ownFirst As Boolean = False) As String
            If Trim(If(code, "")) = "" Then Return ""
            Return SeekScalar("SELECT cc_myung FROM cc WHERE cc_gubun = @gubun AND cc_code = @code " &
                              If(ownFirst, "ORDER BY cc_username = @usr DESC ", "") & "LIMIT 1",
                              New With {gubun, .code = Trim(code), .usr = USERNAME})
        End Function

        ''' <summary>The rich text of a plain text.</summary>
        Public Function GetRtf(text As String) As String
            Using rb As New RichTextBox
                rb.Text = If(text, "")
                Return UnicodeRtf(rb.Rtf, rb.Text)
            End Using
        End Function

        ''' <summary>The rich text that Mono's RichTextBox writes, with each character above 127 of text, which it writes as
        ''' \' and all the character's hex digits (RTF reads two of them as one byte and the rest as letters), written as
        ''' RTF's \uN? instead. With no text given (the digits alone can't tell × and 10 from one character) or any
        ''' other string, it stays.</summary>
        Friend Function UnicodeRtf(rtf As String, text As String) As String
            If rtf Is Nothing OrElse text Is Nothing OrElse Not rtf.StartsWith("{\rtf", StringComparison.Ordinal) Then Return rtf
            Dim chars = text.Where(Function(c) AscW(c) > 127).GetEnumerator()
            Return Regex.Replace(rtf, "\\'([0-9A-F]{2,4})",
                Function(m)
                    Dim digits = If(chars.MoveNext(), Hex(AscW(chars.Current)), "")
                    If digits = "" OrElse Not m.Groups(1).Value.StartsWith(digits) Then Return m.Value
                    Return "\u" & Convert.ToInt16(digits, 16) & "?" & m.Groups(1).Value.Substring(digits.Length)
                End Function)
        End Function

        ''' <summary>The rich text without its closing paragraph mark, so that pasting it adds no line after it.</summary>
        Public Function GetRTF_RemoveLastVbCrLf(rtf As String) As String
            Dim s = If(rtf, "")
            Dim i = s.LastIndexOf("\par", StringComparison.Ordinal)
            If i < 0 OrElse s.Substring(i + 4).Trim({"}"c, " "c, ControlChars.Cr, ControlChars.Lf}) <> "" Then Return s
            Return s.Remove(i, 4)
        End Function

        ''' <summary>The same for a rich text that keeps its own colours.</summary>
        Public Function GetRTFwithColor_RemoveLastVbCrLf(rtf As String) As String
            Return GetRTF_RemoveLastVbCrLf(rtf)
        End Function
    End Module
End Namespace
