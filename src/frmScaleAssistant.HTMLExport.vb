' Exports the scale selected in the form's list to HTML, and converts text for that export. The
' button handler stores the code of the focused list item in InnerCodeOfScale and then opens
' frmCreateHTML. TransformLibreOfficeMathToMathML finds the first pair of "$$" delimiters in a
' text and passes the formula between them to LibreMathToHTML.ChangeFormulaToMathML. It then
' recurses on the rest of the text and wraps each result either in a plain MathML element or in a
' PHP block that hands the markup to a mathml call. Character-by-character helpers map Greek
' letters to Latin letters or HTML entities, keep only letters, or quote text as a PHP
' single-quoted string; HTMLGreekTranslation is applied to text outside formulas when Translate is
' set.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    Private Sub btnSubmitToHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitToHTML.Click
        Try
            ' CInt converts the first subitem's text, so the first column must hold an integer. If
            ' no item is focused, FocusedItem is Nothing and reading it throws; a non-numeric text
            ' makes CInt throw. In either case the Catch ends the handler without showing the form
            ' and without changing InnerCodeOfScale.
            InnerCodeOfScale = CInt(lstScales.FocusedItem.SubItems(0).Text)
            ' InnerCodeOfScale is assigned before Show, so the form already holds the new code
            ' when it opens. My.Forms shows the project's default instance, so repeated clicks
            ' reuse that one instance rather than creating new forms.
            My.Forms.frmCreateHTML.Show()
        Catch ex As Exception
        End Try
    End Sub

    ' LibreOffice Math to MathML Conversion
    ' PrepareForPHP=FALSE for pure MathML
    ' TRUE for MathML embedded inside a PHP block
    Private Function TransformLibreOfficeMathToMathML(ByRef StringToAnalyze As String, Optional ByVal PrepareForPHP As Boolean = False, Optional ByVal Translate As Boolean = False) As String
        ' Only the first "$$...$$" pair is converted on each call; the text after it goes through
        ' the same function again, so recursion depth grows by one per formula. StringToAnalyze is
        ' ByRef but is never assigned, so the caller's string is left unchanged.
        Dim TransformedString As String
        Dim ResultString As String
        Dim StartingPosition As Integer
        Dim StartOfEndMath As Integer
        Dim OriginalString As String
        Dim BeforeMath As String
        Dim Math As String
        Dim AfterMath As String
        Dim MathMLOutput As String

        OriginalString = StringToAnalyze

        ' No "$$" anywhere means the text is returned as it is; this is also where the recursion
        ' stops once the last formula has been consumed.
        If InStr(StringToAnalyze, "$$") = 0 Then
            Return StringToAnalyze
        End If

        ' Adding 2 skips the opening delimiter, and the closing search starts right after it. For
        ' "$$$$" the first "$$" is at 1, StartingPosition is 3 and the closing one is found at 3,
        ' which gives an empty formula.
        StartingPosition = InStr(StringToAnalyze, "$$") + 2
        StartOfEndMath = InStr(StartingPosition, StringToAnalyze, "$$")

        ' An opening "$$" with no closing one leaves that text, delimiter included, unconverted.
        ' During recursion this applies only to the remaining tail, so earlier formulas stay
        ' converted.
        If StartOfEndMath = 0 Then
            Return StringToAnalyze
        End If

        ' Positions are 1-based. For "ab $$x$$ c" the first "$$" is at 4, so StartingPosition is 6
        ' and StartOfEndMath is 7. BeforeMath is "ab ", all that stands before the "$$", and is
        ' empty when the text begins with "$$".
        BeforeMath = Mid(StringToAnalyze, 1, StartingPosition - 3)
        ' The length is StartOfEndMath - StartingPosition; in the "ab $$x$$ c" example that is 7 -
        ' 6 = 1, so Math is "x" without either delimiter.
        Math = Mid(StringToAnalyze, StartingPosition, StartOfEndMath - StartingPosition)
        ' Starts after the closing "$$", at 9 in the example. The requested length, 10 - 7 = 3,
        ' runs past the end, but Mid returns only what remains, so AfterMath is " c".
        AfterMath = Mid(StringToAnalyze, StartOfEndMath + 2, Len(StringToAnalyze) - StartOfEndMath)

        ' In the plain branch each formula gets its own XML declaration and math element, padded
        ' with spaces. PrepareForPHP and Translate are both passed unchanged to the recursive
        ' call.
        If PrepareForPHP = False Then
            If Translate = True Then
                ' With Translate set, the text before the formula goes through
                ' HTMLGreekTranslation, but the formula text goes to ChangeFormulaToMathML without
                ' translation.
                TransformedString = HTMLGreekTranslation(BeforeMath) & " <?xml version=""1.0"" encoding=""UTF-8""?><math xmlns=""http://www.w3.org/1998/Math/MathML""> " _
                & LibreMathToHTML.ChangeFormulaToMathML(Math) & " </math> " & TransformLibreOfficeMathToMathML(AfterMath, PrepareForPHP, Translate)
            Else
                ' Without Translate, the text between formulas is copied into the output just as
                ' it was written.
                TransformedString = BeforeMath & " <?xml version=""1.0"" encoding=""UTF-8""?><math xmlns=""http://www.w3.org/1998/Math/MathML""> " _
                & LibreMathToHTML.ChangeFormulaToMathML(Math) & " </math> " & TransformLibreOfficeMathToMathML(AfterMath, PrepareForPHP, Translate)
            End If
        Else
            ' PHP requires the closing EOQ of a nowdoc at the start of its own line, which is why
            ' vbNewLine comes before it; a nowdoc, unlike a heredoc, keeps a $ as it is. The raw
            ' formula text is also passed, single-quoted, as the third argument of the mathml call.
            MathMLOutput = "<?php " & vbNewLine & "$math=<<<'EOQ'" & vbNewLine & "<math xmlns=""http://www.w3.org/1998/Math/MathML"">" & vbNewLine _
            & LibreMathToHTML.ChangeFormulaToMathML(Math) & vbNewLine & "</math>" & vbNewLine & "EOQ;" & vbNewLine & "mathml(""thematografos_equation"",$math," & PHPSingleQuotedString(Math) _
            & ");" & vbNewLine & "?>"

            ' The PHP branch passes False for Translate and never translates BeforeMath, so no
            ' text in PHP output is translated at any depth. Each PHP block sits on its own lines
            ' between newlines, which keeps "<?php" and the closing EOQ on lines of their own.
            TransformedString = BeforeMath & vbNewLine & MathMLOutput & vbNewLine & TransformLibreOfficeMathToMathML(AfterMath, PrepareForPHP, False)
        End If

        ' The result is this call's before-text and converted formula, followed by everything the
        ' recursive calls built from the rest of the text.
        Return TransformedString
    End Function


    ' English or Greek (function HTMLGreekTranslation) to Greeklish translation 
    Private Function HTMLGreekLishTranslation(ByVal AString As String) As String
        ' Builds the result one character at a time. Each listed Greek letter becomes one or two
        ' Latin letters, and every other character is copied as it is. Example: "Ψυχή" gives "ps",
        ' "y", "x" and "h", which makes "psyxh".
        Dim CharacterToEvaluate As Char
        Dim Index As Integer
        Dim GreeklishTranslation As String

        ' Starting from an empty string means that empty input returns an empty string.
        GreeklishTranslation = ""

        For Each CharacterToEvaluate In AString
            ' Case matching is exact, so each accented vowel is listed on its own. It maps to the
            ' same letter as the unaccented vowel, which drops the accent. Letters with a
            ' diaeresis are not listed and pass through Case Else unchanged.
            Select Case CharacterToEvaluate
                'Capitals and Small
                Case "Α"
                    GreeklishTranslation = GreeklishTranslation & "A"
                Case "Ά" ' A acute
                    GreeklishTranslation = GreeklishTranslation & "A"
                Case "α"
                    GreeklishTranslation = GreeklishTranslation & "a"
                Case "ά"
                    GreeklishTranslation = GreeklishTranslation & "a"
                Case "Β"
                    GreeklishTranslation = GreeklishTranslation & "B"
                Case "β"
                    GreeklishTranslation = GreeklishTranslation & "b"
                Case "Γ"
                    GreeklishTranslation = GreeklishTranslation & "G"
                Case "γ"
                    GreeklishTranslation = GreeklishTranslation & "g"
                Case "Δ"
                    GreeklishTranslation = GreeklishTranslation & "D"
                Case "δ"
                    GreeklishTranslation = GreeklishTranslation & "d"
                Case "Ε"
                    GreeklishTranslation = GreeklishTranslation & "E"
                Case "Έ"
                    GreeklishTranslation = GreeklishTranslation & "E"
                Case "έ"
                    GreeklishTranslation = GreeklishTranslation & "e"
                Case "ε"
                    GreeklishTranslation = GreeklishTranslation & "e"
                Case "Ζ"
                    GreeklishTranslation = GreeklishTranslation & "Z"
                Case "ζ"
                    GreeklishTranslation = GreeklishTranslation & "z"
                Case "Η"
                    GreeklishTranslation = GreeklishTranslation & "H"
                Case "Ή"
                    GreeklishTranslation = GreeklishTranslation & "H"
                Case "η"
                    GreeklishTranslation = GreeklishTranslation & "h"
                Case "ή"
                    GreeklishTranslation = GreeklishTranslation & "h"
                Case "Θ"
                    ' Theta is the only letter here that becomes two characters with a capital
                    ' first, "Th" or "th".
                    GreeklishTranslation = GreeklishTranslation & "Th"
                Case "θ"
                    GreeklishTranslation = GreeklishTranslation & "th"
                Case "Ι"
                    GreeklishTranslation = GreeklishTranslation & "I"
                Case "Ί"
                    GreeklishTranslation = GreeklishTranslation & "I"
                Case "ι"
                    GreeklishTranslation = GreeklishTranslation & "i"
                Case "ί"
                    GreeklishTranslation = GreeklishTranslation & "i"
                Case "Κ"
                    GreeklishTranslation = GreeklishTranslation & "K"
                Case "κ"
                    GreeklishTranslation = GreeklishTranslation & "k"
                Case "Λ"
                    GreeklishTranslation = GreeklishTranslation & "L"
                Case "λ"
                    GreeklishTranslation = GreeklishTranslation & "l"
                Case "Μ"
                    GreeklishTranslation = GreeklishTranslation & "M"
                Case "μ"
                    GreeklishTranslation = GreeklishTranslation & "m"
                Case "Ν"
                    GreeklishTranslation = GreeklishTranslation & "N"
                Case "ν"
                    GreeklishTranslation = GreeklishTranslation & "n"
                Case "Ξ"
                    ' Xi and Chi both become X (and x in lower case), so the transliteration
                    ' cannot be reversed for these letters.
                    GreeklishTranslation = GreeklishTranslation & "X"
                Case "ξ"
                    GreeklishTranslation = GreeklishTranslation & "x"
                Case "Ο"
                    GreeklishTranslation = GreeklishTranslation & "O"
                Case "Ό"
                    GreeklishTranslation = GreeklishTranslation & "O"
                Case "ο"
                    GreeklishTranslation = GreeklishTranslation & "o"
                Case "ό"
                    GreeklishTranslation = GreeklishTranslation & "o"
                Case "Π"
                    GreeklishTranslation = GreeklishTranslation & "P"
                Case "π"
                    GreeklishTranslation = GreeklishTranslation & "p"
                Case "Ρ"
                    GreeklishTranslation = GreeklishTranslation & "R"
                Case "ρ"
                    GreeklishTranslation = GreeklishTranslation & "r"
                Case "Σ"
                    GreeklishTranslation = GreeklishTranslation & "S"
                Case "σ"
                    GreeklishTranslation = GreeklishTranslation & "s"
                Case "ς"
                    GreeklishTranslation = GreeklishTranslation & "s"
                Case "Τ"
                    GreeklishTranslation = GreeklishTranslation & "T"
                Case "τ"
                    GreeklishTranslation = GreeklishTranslation & "t"
                Case "Υ"
                    GreeklishTranslation = GreeklishTranslation & "Y"
                Case "Ύ"
                    GreeklishTranslation = GreeklishTranslation & "Y"
                Case "υ"
                    GreeklishTranslation = GreeklishTranslation & "y"
                Case "ύ"
                    GreeklishTranslation = GreeklishTranslation & "y"
                Case "Φ"
                    GreeklishTranslation = GreeklishTranslation & "F"
                Case "φ"
                    GreeklishTranslation = GreeklishTranslation & "f"
                Case "Χ"
                    GreeklishTranslation = GreeklishTranslation & "X"
                Case "χ"
                    GreeklishTranslation = GreeklishTranslation & "x"
                Case "Ψ"
                    ' Both capital and small psi become lower-case "ps", unlike the other
                    ' capitals, which keep a capital Latin letter.
                    GreeklishTranslation = GreeklishTranslation & "ps"
                Case "ψ"
                    GreeklishTranslation = GreeklishTranslation & "ps"
                Case "Ω"
                    ' Omega and omicron both map to O and o, accented or not.
                    GreeklishTranslation = GreeklishTranslation & "O"
                Case "Ώ"
                    GreeklishTranslation = GreeklishTranslation & "O"
                Case "ω"
                    GreeklishTranslation = GreeklishTranslation & "o"
                Case "ώ"
                    GreeklishTranslation = GreeklishTranslation & "o"
                Case Else
                    ' Latin letters, digits, spaces and punctuation are all copied unchanged.
                    GreeklishTranslation = GreeklishTranslation & CharacterToEvaluate
            End Select
        Next

        Return GreeklishTranslation
    End Function

    ' Function to translate Greek model (Greek or English) into Greek HTML
    Private Function HTMLGreekTranslation(ByVal AString As String) As String

        ' Maps each Greek letter to a named HTML entity; accented letters get the entity of the
        ' plain letter. Example: "Άλφα & β" gives "&Alpha;&lambda;&phi;&alpha; &amp; &beta;".
        Dim CharacterToEvaluate As Char
        Dim Index As Integer
        Dim HTMLTranslation As String

        HTMLTranslation = ""

        For Each CharacterToEvaluate In AString
            Select Case CharacterToEvaluate
                ' An ampersand in the text is escaped so it cannot start an entity. The entities
                ' this function adds are appended directly and are not scanned again, so they are
                ' never escaped twice.
                Case "&"
                    HTMLTranslation = HTMLTranslation & "&amp;"
                'Capitals and Small
                Case "Α"
                    HTMLTranslation = HTMLTranslation & "&Alpha;"
                Case "Ά" ' A acute
                    HTMLTranslation = HTMLTranslation & "&Alpha;"
                Case "α"
                    HTMLTranslation = HTMLTranslation & "&alpha;"
                Case "ά"
                    HTMLTranslation = HTMLTranslation & "&alpha;"
                Case "Β"
                    HTMLTranslation = HTMLTranslation & "&Beta;"
                Case "β"
                    HTMLTranslation = HTMLTranslation & "&beta;"
                Case "Γ"
                    HTMLTranslation = HTMLTranslation & "&Gamma;"
                Case "γ"
                    HTMLTranslation = HTMLTranslation & "&gamma;"
                Case "Δ"
                    HTMLTranslation = HTMLTranslation & "&Delta;"
                Case "δ"
                    HTMLTranslation = HTMLTranslation & "&delta;"
                Case "Ε"
                    HTMLTranslation = HTMLTranslation & "&Epsilon;"
                Case "Έ"
                    HTMLTranslation = HTMLTranslation & "&Epsilon;"
                Case "έ"
                    HTMLTranslation = HTMLTranslation & "&epsilon;"
                Case "ε"
                    HTMLTranslation = HTMLTranslation & "&epsilon;"
                Case "Ζ"
                    HTMLTranslation = HTMLTranslation & "&Zeta;"
                Case "ζ"
                    HTMLTranslation = HTMLTranslation & "&zeta;"
                Case "Η"
                    HTMLTranslation = HTMLTranslation & "&Eta;"
                Case "Ή" ' Eta accent
                    HTMLTranslation = HTMLTranslation & "&Eta;"
                Case "η"
                    HTMLTranslation = HTMLTranslation & "&eta;"
                Case "ή"
                    HTMLTranslation = HTMLTranslation & "&eta;"
                Case "Θ"
                    HTMLTranslation = HTMLTranslation & "&Theta;"
                Case "θ"
                    HTMLTranslation = HTMLTranslation & "&theta;"
                Case "Ι"
                    HTMLTranslation = HTMLTranslation & "&Iota;"
                Case "Ί"  ' Iota & accent
                    HTMLTranslation = HTMLTranslation & "&Iota;"
                Case "ι"
                    HTMLTranslation = HTMLTranslation & "&iota;"
                Case "ί"
                    HTMLTranslation = HTMLTranslation & "&iota;"
                Case "Κ"
                    HTMLTranslation = HTMLTranslation & "&Kappa;"
                Case "κ"
                    HTMLTranslation = HTMLTranslation & "&kappa;"
                Case "Λ"
                    HTMLTranslation = HTMLTranslation & "&Lambda;"
                Case "λ"
                    HTMLTranslation = HTMLTranslation & "&lambda;"
                Case "Μ"
                    HTMLTranslation = HTMLTranslation & "&Mu;"
                Case "μ"
                    HTMLTranslation = HTMLTranslation & "&mu;"
                Case "Ν"
                    HTMLTranslation = HTMLTranslation & "&Nu;"
                Case "ν"
                    HTMLTranslation = HTMLTranslation & "&nu;"
                Case "Ξ"
                    HTMLTranslation = HTMLTranslation & "&Xi;"
                Case "ξ"
                    HTMLTranslation = HTMLTranslation & "&xi;"
                Case "Ο"
                    HTMLTranslation = HTMLTranslation & "&Omicron;"
                Case "Ό" ' Omicron & accent
                    HTMLTranslation = HTMLTranslation & "&Omicron;"
                Case "ο"
                    HTMLTranslation = HTMLTranslation & "&omicron;"
                Case "ό"
                    HTMLTranslation = HTMLTranslation & "&omicron;"
                Case "Π"
                    HTMLTranslation = HTMLTranslation & "&Pi;"
                Case "π"
                    HTMLTranslation = HTMLTranslation & "&pi;"
                Case "Ρ"
                    HTMLTranslation = HTMLTranslation & "&Rho;"
                Case "ρ"
                    HTMLTranslation = HTMLTranslation & "&rho;"
                Case "Σ"
                    HTMLTranslation = HTMLTranslation & "&Sigma;"
                Case "σ"
                    HTMLTranslation = HTMLTranslation & "&sigma;"
                Case "ς"
                    ' Final sigma is written as the decimal character reference for code point
                    ' 962, which is ς, rather than as a named entity.
                    HTMLTranslation = HTMLTranslation & "&#962;"
                Case "Τ"
                    HTMLTranslation = HTMLTranslation & "&Tau;"
                Case "τ"
                    HTMLTranslation = HTMLTranslation & "&tau;"
                Case "Υ"
                    HTMLTranslation = HTMLTranslation & "&Upsilon;"
                Case "Ύ"  'Upsilon with accent
                    HTMLTranslation = HTMLTranslation & "&Upsilon;"
                Case "υ"
                    HTMLTranslation = HTMLTranslation & "&upsilon;"
                Case "ύ"
                    HTMLTranslation = HTMLTranslation & "&upsilon;"
                Case "Φ"
                    HTMLTranslation = HTMLTranslation & "&Phi;"
                Case "φ"
                    HTMLTranslation = HTMLTranslation & "&phi;"
                Case "Χ"
                    HTMLTranslation = HTMLTranslation & "&Chi;"
                Case "χ"
                    HTMLTranslation = HTMLTranslation & "&chi;"
                Case "Ψ"
                    HTMLTranslation = HTMLTranslation & "&Psi;"
                Case "ψ"
                    HTMLTranslation = HTMLTranslation & "&psi;"
                Case "Ω"
                    HTMLTranslation = HTMLTranslation & "&Omega;"
                Case "Ώ"
                    HTMLTranslation = HTMLTranslation & "&Omega;" ' Omega with accent
                Case "ω"
                    HTMLTranslation = HTMLTranslation & "&omega;"
                Case "ώ"
                    HTMLTranslation = HTMLTranslation & "&omega;" ' Omega with accent
                Case Else
                    ' Any character without a case, including Latin letters, "<" and ">", is
                    ' copied as it is.
                    HTMLTranslation = HTMLTranslation & CharacterToEvaluate
            End Select
        Next

        Return HTMLTranslation
    End Function

    Private Function KeepOnlyLetters(ByVal AString As String) As String
        ' Keeps ASCII letters, the Greek capitals from 913 (Α) to 937 (Ω), and the small letters
        ' from 945 (α) to 969 (ω), which includes ς at 962. The seven accented small vowels have
        ' code points below 945, so they are listed separately. Accented capitals such as Ά fall
        ' outside both ranges and are dropped, as are digits, spaces and slashes. Example:
        ' "Άλφα/2" gives "λφα".
        Dim StringForGreekVersionWithOutSlash As String
        Dim CharacterToEvaluate As Char
        Dim Index As Integer

        StringForGreekVersionWithOutSlash = ""
        For Each CharacterToEvaluate In AString
            ' And binds more tightly than Or in VB, so each pair of >= and <= comparisons forms
            ' one range test without extra parentheses.
            If CharacterToEvaluate = "ά" Or CharacterToEvaluate = "έ" Or CharacterToEvaluate = "ί" Or CharacterToEvaluate = "ό" _
            Or CharacterToEvaluate = "ώ" Or CharacterToEvaluate = "ύ" Or CharacterToEvaluate = "ή" _
            Or CharacterToEvaluate >= "a"c And CharacterToEvaluate <= "z"c _
            Or CharacterToEvaluate >= "A"c And CharacterToEvaluate <= "Z"c _
            Or CharacterToEvaluate >= ChrW(945) And CharacterToEvaluate <= ChrW(969) _
            Or CharacterToEvaluate >= ChrW(913) And CharacterToEvaluate <= ChrW(937) Then

                StringForGreekVersionWithOutSlash = StringForGreekVersionWithOutSlash & CharacterToEvaluate

            End If
        Next
        ' Returns an empty string when the input has no letters that pass the test.
        Return StringForGreekVersionWithOutSlash
    End Function

    ' The text as a single-quoted PHP string: only \ and ' are escaped in one, so $ and " stay as typed.
    Private Function PHPSingleQuotedString(ByVal AString As String) As String
        ' Backslashes are doubled before quotes are escaped. In the other order, the backslash
        ' added before a quote would itself be doubled, and the quote would then end the string.
        ' Example: it's \ becomes 'it\'s \\'.
        Return "'" & Replace(Replace(AString, "\", "\\"), "'", "\'") & "'"
    End Function

End Class
