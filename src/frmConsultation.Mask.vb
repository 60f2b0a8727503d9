' Configures the one input box mTxt_chamgo on frmConsultation for whatever code string is passed
' to SetMask. The code is trimmed and upper-cased, then matched against a fixed list. Each match
' does one of two things: it gives the box a fixed pattern through the box's own SetMask and
' usually makes it single-line, or it leaves the box without a pattern as multi-line text with a
' character limit. Every branch also calls HanOff or HanOn from modCommon on the box, and the box
' is made visible at the end for any code. Properties a branch does not assign, such as BackColor
' and Size, are not reset anywhere in this method.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspVarSetup.VarSetup
Imports Newtonsoft.Json
Imports System.Resources
Imports cspCalculateStructure
Imports cspControls
Imports FarPoint.Excel
Imports DevComponents.DotNetBar

Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Matches spCode without regard to case or surrounding spaces, so " mt013 " selects the MT013
    ''' branch. Patterned branches call SetMask twice, once with empty arguments and then with a
    ''' pattern. Free-text branches call only the empty-argument form, then set a MaxLength and turn
    ''' MultiLine on. Codes absent from the list, such as MT015 or JT006, reach Case Else.
    ''' </summary>
    Private Sub SetMask(ByVal spCode As String)
        ' The normalization happens once here, so the upper-case literals below compare the same
        ' way whether or not they are wrapped in ucase.
        Select Case UCase(Trim(spCode))
            Case "CT001"
                ' Free-text layout: no pattern after the empty-argument call, a 250-character
                ' limit and multiple lines.
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 250
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS001"
                ' Every branch opens with this empty-argument call before anything else, so the
                ' same sequence runs on the box whichever code was active before.
                Me.mTxt_chamgo.SetMask("", "")
                ' In most branches the second argument mirrors the first character for character:
                ' each pattern symbol becomes an underscore, and separators such as '/' and '.'
                ' stay in place, so both strings have equal length (3 and 3 here).
                Me.mTxt_chamgo.SetMask("000", "___")
                ' MS001 is the only branch that assigns BackColor, and no other branch sets it
                ' back, so White stays on the box after a later call with another code.
                Me.mTxt_chamgo.BackColor = Color.White
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS002"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000", "___")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS003"
                Me.mTxt_chamgo.SetMask("", "")
                ' The two-symbol pattern here is also used, as separate Case lines, by MT006,
                ' MT020, MT029, JS002 and JT005.
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS004"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0000", "____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS005"
                Me.mTxt_chamgo.SetMask("", "")
                ' Two 12-symbol groups joined by '/', 25 characters in all; this branch itself
                ' sets no MaxLength.
                Me.mTxt_chamgo.SetMask("000000000000/000000000000", "____________/____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS006"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000", "________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS007"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("AAAAAA/AAA", "______/___")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS008"
                Me.mTxt_chamgo.SetMask("", "")
                ' Extends the MS007 form with two more two-symbol groups: 6, 3, 2 and 2 symbols
                ' plus three separators give 16 characters.
                Me.mTxt_chamgo.SetMask("AAAAAA/AAA/AA/AA", "______/___/__/__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS009"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0/00/000", "_/__/___")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MS010"
                Me.mTxt_chamgo.SetMask("", "")
                ' MS010 and MT004 pass the same one-character pattern and second argument, which
                ' unlike most branches is not an underscore.
                Me.mTxt_chamgo.SetMask(">", "Y")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT001"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask(">", "_")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT002"
                Me.mTxt_chamgo.SetMask("", "")
                ' A one-character prefix followed by three digit positions; as in MS010, the
                ' second argument starts with a character other than an underscore.
                Me.mTxt_chamgo.SetMask(">000", "V___")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT003"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000/0", "________/_")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT004"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask(">", "Y")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT005"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0000000000000", "_____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT006"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT007"
                Me.mTxt_chamgo.SetMask("", "")
                ' MT007 is free text limited to 160 characters.
                Me.mTxt_chamgo.MaxLength = 160
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT008"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000/00", "______/__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT009"
                Me.mTxt_chamgo.SetMask("", "")
                ' Groups of 2, 8, 1, 1 and 8 symbols, 20 in all, plus 4 separators give 24
                ' characters.
                Me.mTxt_chamgo.SetMask("00/AAAAAAAA/A/A/00000000", "__/________/_/_/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT010"
                Me.mTxt_chamgo.SetMask("", "")
                ' MT010 and MT011 differ only in the number of leading single 'A' groups, six
                ' versus five, giving 20 and 18 characters.
                Me.mTxt_chamgo.SetMask("A/A/A/A/A/A/00000000", "_/_/_/_/_/_/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT011"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("A/A/A/A/A/00000000", "_/_/_/_/_/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT012"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00/00/00/A/A/00000000", "__/__/__/_/_/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT013"
                Me.mTxt_chamgo.SetMask("", "")
                ' Worked length: the 17 groups hold 3,3,4,1,3,3,1,1,6,1,1,1,1,1,1,8,8 symbols, 47
                ' in all, and the 16 separators bring it to 63, the MaxLength set on the next
                ' line.
                Me.mTxt_chamgo.SetMask("000/000/AAAA/A/000/000/A/A/AAAAAA/A/A/A/A/A/A/AAAAAAAA/00000000", "___/___/____/_/___/___/_/_/______/_/_/_/_/_/_/________/________")
                Me.mTxt_chamgo.MaxLength = 63
                ' One of three patterned codes, with MT031 and JT007, that turn MultiLine on
                ' instead of off; all three have the longest patterns.
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT014"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000000000000000", "__________________")
                ' The pattern has 18 digit positions, so this limit and the pattern length agree.
                Me.mTxt_chamgo.MaxLength = 18
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case "MT016"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 100
                Me.mTxt_chamgo.MultiLine = True
                ' MT016 is one of four branches, with JS001, JS009 and Case Else, that call HanOn;
                ' every other branch calls HanOff.
                Call modCommon.HanOn(Me.mTxt_chamgo)
            Case "MT017"
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 126
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)

            ' From here on the Case values are wrapped in ucase. The literals are already upper
            ' case, so matching works exactly as for the plain literals above.
            Case ucase("MT018")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("AAAA", "____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT019")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("AAAAAAAAAAAAA", "_____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT020")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT021")
                Me.mTxt_chamgo.SetMask("", "")
                ' MT021, MT022 and MT023 take identical single-position patterns.
                Me.mTxt_chamgo.SetMask("0", "_")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT022")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0", "_")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT023")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0", "_")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)

            Case ucase("MT024")
                Me.mTxt_chamgo.SetMask("", "")
                ' MT024 is free text limited to 212 characters; the repeated empty-argument call
                ' adds no pattern.
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 212
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT025")
                Me.mTxt_chamgo.SetMask("", "")
                ' Eight positions, '/', then a one-digit, point, one-digit form: 12 characters,
                ' with the '.' at the same spot in the second argument.
                Me.mTxt_chamgo.SetMask("00000000/0.0", "________/_._")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT026")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000", "_____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT027")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("0000", "____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)


            Case ucase("MT028")
                Me.mTxt_chamgo.SetMask("", "")
                ' MT028 has the shortest free-text limit among the listed codes, 37 characters.
                Me.mTxt_chamgo.MaxLength = 37
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT029")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)

            Case ucase("MT031")
                Me.mTxt_chamgo.SetMask("", "")
                ' Seven '/'-separated groups of 8, 1, 9, 10, 8 (including '.'), 3 and 10
                ' characters give 49 plus 6 separators, 55 in all; this branch sets no MaxLength.
                Me.mTxt_chamgo.SetMask("00000000/A/AAAAAAAAA/0000000000/00000.00/000/0000000000", "________/_/_________/__________/_____.__/___/__________")
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT032")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000000000", "____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)

            ' Three codes share one branch, so any code added to this list gets identical
            ' settings. The pattern has 14 digit positions, one 'A' and four more digits, 19 in
            ' all, matching MaxLength 19.
            Case ucase("MT076"), ucase("MT066"), ucase("MT078")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000000000A0000", "___________________")
                Me.mTxt_chamgo.MaxLength = 19
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT998")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 125
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("MT999")
                Me.mTxt_chamgo.SetMask("", "")
                ' Groups of 1, 9, 8 (including '.'), 3 and 3 characters joined by four '/' give 28
                ' characters.
                Me.mTxt_chamgo.SetMask("A/AAAAAAAAA/00000.00/000/000", "_/_________/_____.__/___/___")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS001")
                Me.mTxt_chamgo.SetMask("", "")
                ' JS001 is free text limited to 41 characters and calls HanOn, not HanOff.
                Me.mTxt_chamgo.MaxLength = 41
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOn(Me.mTxt_chamgo)
            Case ucase("JS002")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS003")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000000000", "____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS004")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000000000", "____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS005")
                Me.mTxt_chamgo.SetMask("", "")
                ' JS005 to JS008 and JT003 all use this pattern: two 8-digit groups joined by '/',
                ' 17 characters.
                Me.mTxt_chamgo.SetMask("00000000/00000000", "________/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS006")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000/00000000", "________/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS007")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000/00000000", "________/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS008")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000/00000000", "________/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS009")
                Me.mTxt_chamgo.SetMask("", "")
                ' JS009 has the largest limit among the listed codes, 700 characters, and calls
                ' HanOn.
                Me.mTxt_chamgo.MaxLength = 700
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOn(Me.mTxt_chamgo)
            Case ucase("JS010")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("000000000000", "____________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JS011")
                Me.mTxt_chamgo.SetMask("", "")
                ' Three groups of five 'A' positions with two separators, 17 characters.
                Me.mTxt_chamgo.SetMask("AAAAA/AAAAA/AAAAA", "_____/_____/_____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)

            Case ucase("JT001")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("AAAAA", "_____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT002")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00/00000000", "__/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT003")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000/00000000", "________/________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT004")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00/0000", "__/____")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT005")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00", "__")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT007")
                Me.mTxt_chamgo.SetMask("", "")
                ' Groups of 2, 8, 3 (including '.'), 8, 1 and 8 give 30 characters plus 5
                ' separators, 35 in all. MultiLine is True here, as for MT013 and MT031.
                Me.mTxt_chamgo.SetMask("00/00000000/0.0/00000000/0/00000000", "__/________/_._/________/_/________")
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT010")
                Me.mTxt_chamgo.SetMask("", "")
                ' JT010, JT012 and JT014 share a 202-character free-text limit, while JT011 allows
                ' 400.
                Me.mTxt_chamgo.MaxLength = 202
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT011")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 400
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT012")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 202
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT013")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.SetMask("00000000", "________")
                Me.mTxt_chamgo.MultiLine = False
                Call modCommon.HanOff(Me.mTxt_chamgo)
            Case ucase("JT014")
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 202
                Me.mTxt_chamgo.MultiLine = True
                Call modCommon.HanOff(Me.mTxt_chamgo)
            ' Fallback for any code not listed: free text with a 9999-character limit, multiple
            ' lines, a fixed size and HanOn.
            Case Else
                Me.mTxt_chamgo.SetMask("", "")
                Me.mTxt_chamgo.MaxLength = 9999
                Me.mTxt_chamgo.MultiLine = True
                ' Only this branch assigns Size, and no listed branch changes it back, so the box
                ' keeps 310 by 107 when a listed code is applied later.
                Me.mTxt_chamgo.Size = New Drawing.Size(310, 107)
                Me.mTxt_chamgo.SetMask("", "")
                Call modCommon.HanOn(Me.mTxt_chamgo)
        End Select
        ' Runs after every branch, Case Else included, so any call leaves the box visible.
        Me.mTxt_chamgo.Visible = True
    End Sub


End Class
