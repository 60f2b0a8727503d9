' Stand-in for AxXtremeSuiteControls.AxFlatEdit (an ActiveX edit box): a TextBox with its mask. SetMask(mask,
' template) sets an input mask: 0 and 9 take a digit, A and a a letter or digit, ? a letter, & and C any
' character, > and < turn what follows to upper or lower case, \ takes the next character as it is, and any
' other character is a separator put in for the user. The template is kept as given; an empty mask takes
' free text.
Namespace AxXtremeSuiteControls
    Public Class AxFlatEdit
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        Private slots As New List(Of Slot)

        Private Structure Slot
            Public Kind As Char ' "L"iteral or the mask character
            Public Ch As Char
            Public CaseMode As Char ' ">" upper, "<" lower, " " as typed
        End Structure

        Public Property OcxState As AxHost.State
        Public Property Template As String = ""

        Public Shadows Property MultiLine As Boolean
            Get
                Return MyBase.Multiline
            End Get
            Set(value As Boolean)
                MyBase.Multiline = value
                If value Then ScrollBars = ScrollBars.Vertical Else ScrollBars = ScrollBars.None
            End Set
        End Property

        Public Sub SetMask(mask As String, template As String)
            Me.Template = If(template, "")
            slots = New List(Of Slot)
            Dim caseMode = " "c
            Dim i = 0
            mask = If(mask, "")
            While i < mask.Length
                Dim c = mask(i)
                Select Case c
                    Case ">"c, "<"c : caseMode = c
                    Case "\"c
                        If i + 1 < mask.Length Then i += 1 : slots.Add(New Slot With {.Kind = "L"c, .Ch = mask(i)})
                    Case "0"c, "9"c, "#"c, "A"c, "a"c, "?"c, "&"c, "C"c
                        slots.Add(New Slot With {.Kind = c, .CaseMode = caseMode})
                    Case Else
                        slots.Add(New Slot With {.Kind = "L"c, .Ch = c})
                End Select
                i += 1
            End While
            If slots.Count > 0 Then MaxLength = slots.Count
            If slots.Count = 0 AndAlso caseMode <> " "c Then CharacterCasing = If(caseMode = ">"c, CharacterCasing.Upper, CharacterCasing.Lower) Else CharacterCasing = CharacterCasing.Normal
            If mask = "" Then MaxLength = 32767
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse slots.Count = 0 OrElse Char.IsControl(e.KeyChar) Then Return
            e.Handled = True
            If Me.ReadOnly Then Return
            Dim pos = SelectionStart
            Dim t = Text.Remove(pos, SelectionLength)
            ' put in the separators that come before the next input slot
            While pos < slots.Count AndAlso slots(pos).Kind = "L"c
                If pos >= t.Length Then t &= slots(pos).Ch
                pos += 1
            End While
            If pos >= slots.Count Then Return
            Dim s = slots(pos)
            Dim ch = e.KeyChar
            Dim ok As Boolean
            Select Case s.Kind
                Case "0"c, "9"c, "#"c : ok = Char.IsDigit(ch)
                Case "A"c, "a"c : ok = Char.IsLetterOrDigit(ch)
                Case "?"c : ok = Char.IsLetter(ch)
                Case Else : ok = True
            End Select
            If Not ok Then Return
            If s.CaseMode = ">"c Then
                ch = Char.ToUpper(ch)
            ElseIf s.CaseMode = "<"c Then
                ch = Char.ToLower(ch)
            End If
            t = If(pos < t.Length, t.Remove(pos, 1).Insert(pos, ch), t & ch)
            pos += 1
            While pos < slots.Count AndAlso slots(pos).Kind = "L"c AndAlso pos >= t.Length
                t &= slots(pos).Ch
                pos += 1
            End While
            Text = t
            SelectionStart = pos
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
