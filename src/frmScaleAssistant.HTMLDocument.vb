Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    'Μεταβλητές που σχετίζονται με το πώς θα δημιουργηθει το αρχείο HTML.
    Public MakeOwnerDrawListView As Boolean     'Αν τα ListView θα έχουν OwnerDraw = True. Ανάλογα με το πώς τα ορίζει ο χρήστης.

    'Οι ενεργές λίστες με τις αντιστοιχίες τιμών, τα στοιχεία και τις κλίμακες

    'Είναι το εσωτερικό κωδικός που θα το χει αυτό το στοιχείο που σημαίνει πρακτικά ότι δεν χρησιμοποιείται κανενός αντιστοιχία τιμών.
    'Σταθερές που φτιάχθηκαν για να εντοπιστεί καλύτερα ο αριθμός που έχει δοθεί από τον χρήστη στην αντιστοιχία τιμών που μόλις αποθηκεύει
    Public Const IdNewValueCorrespondenceOption4 As Integer = 10
    ''' <summary>
    ''' The value 11 sits right after IdNewValueCorrespondenceOption4 (10), so the two must stay
    ''' distinct and in that order wherever a newly saved value correspondence is matched against
    ''' them.
    ''' </summary>
    Public Const IdNewValueCorrespondenceOption5 As Integer = 11
    'Μέσα στη διεύθυνση που τοποθετήθηκε στο πρόγραμμα αποθηκεύεται και η διεύθυνση που πρέπει να γραφτούν οι σελίδες HTML
    Public txtDirectoryWherePageWillAppear As String
    'Όλα τα στοιχεία από το edit infopage θα αποθηκευτούν και σε ξεχωριστές μεταβλητές για να διευκολυνθεί η προσβαση από έξω
    Public EmailHost As String
    ''' <summary>
    ''' These settings and EmailHost are read only when CreateHTMLDocumentFromQuestionnaire runs
    ''' with SendAlsoEmail set. Each is then written into the generated PHP through
    ''' PHPSingleQuotedString, so their values at generation time become fixed in the page on disk.
    ''' </summary>
    Public UserSCHUsername As String
    Public UserEmailPassword As String
    Public UserSCHEmail As String
    Public EmailAddressToReceiveData As String

    'Αυτή η μεταβλητή αποθηκεύει ήθελε ο χρήστης να εμφανίζει τα σκορ για όλα τα στοιχεία ή όχι.
    Public ShowTheTotalScore As Boolean
    ''' <summary>
    ''' This flag and ShowTheTotalScore are turned into literal PHP assignments when the page is
    ''' generated. Changing them later has no effect on a page that has already been written.
    ''' </summary>
    Public ShowScoreForEachOneItem As Boolean

    ''' <summary>
    ''' The button's Text also stores the toggle state that btnShowLessOrAll_Click reads.
    ''' </summary>
    Friend WithEvents btnShowLessOrAllpnlShowAll As System.Windows.Forms.Button

    'Δημιουργεί τη σελίδα HTML του ερωτηματολογίου και, όταν WhatKindOfCreation = 2, και τη σελίδα PHP που αξιολογεί τις απαντήσεις.
    Public Sub CreateHTMLDocumentFromQuestionnaire(ByVal ScaleInnerCode As Integer, ByVal WhatKindOfCreation As Integer, Optional ByVal SendAlsoEmail As Boolean = False)
        ' The scale is looked up in ActiveScales by its inner code. The New instance is replaced
        ' at once by the list entry.
        Dim SelectedScale As New clsScale
        SelectedScale = ActiveScales(FindScalePositionInActiveListFromInnerCode(ScaleInnerCode))
        Dim PHPLines As List(Of String)
        Dim ItemNumber As Integer
        Dim HTMLWriter As System.IO.StreamWriter
        Dim HTMLText, HTMLFilePath As String
        Dim HTMLLines As New List(Of String)
        Dim CurrentItem As clsItem
        Dim ItemInnerCode As Integer
        Dim CurrentValueCorrespondence As clsValueCorrespondence
        Dim ChoiceNumber As Integer
        Dim ChoicePrompt As String
        Dim HorizontalCellWidth, HalfCellWidth As Double
        Dim ScoredItem As clsItem
        Dim ScoredItemInnerCode As Integer
        Dim HTMLLine As String

        ' PHPLines is filled alongside HTMLLines throughout, but it is written to disk only when
        ' WhatKindOfCreation = 2.
        PHPLines = New List(Of String)

        HTMLLines.Add("<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">")
        HTMLLines.Add("<html xmlns=""http://www.w3.org/1999/xhtml"">")
        HTMLLines.Add("<head>")
        ' The charset comes from StringsRepository. The generated PHP page declares utf-8 in its
        ' own meta tag, while the mail CharSet reuses this same repository value.
        HTMLLines.Add("<meta http-equiv=""Content-Type"" content=""text/html; charset=" & StringsRepository.txtCharSetForHTMLPage & """>")
        HTMLLines.Add("<title>" & StringsRepository.txtScale & StringsRepository.txtDoubleDots & SelectedScale.Name & ". " & StringsRepository.txtCreatedByThematografos & "</title>")
        HTMLLines.Add("</head>")
        HTMLLines.Add("")
        HTMLLines.Add("<body>")
        HTMLLines.Add("<table border=""0"" width=""100%"">")
        HTMLLines.Add("  <tbody>")
        HTMLLines.Add("    <tr>")
        HTMLLines.Add("      <th scope=""col"" bgcolor=""#3B6EBF"" height=""55""> <div align=""left"" ><font size=""4"" color=""#FFFFFF""><font color=""FFFFFF"">" & StringsRepository.txtScale & StringsRepository.txtDoubleDots & TransformLibreOfficeMathToMathML(SelectedScale.Name, False, False) & "</font></font></div></th>")
        HTMLLines.Add("    </tr>")
        HTMLLines.Add("  </tbody>")
        HTMLLines.Add("</table>")
        HTMLLines.Add("")
        If Len(Trim(SelectedScale.Description)) > 0 Then
            HTMLLines.Add("<p> " & TransformLibreOfficeMathToMathML(SelectedScale.Description, False, False) & "</p>")
        End If
        If WhatKindOfCreation = 2 Then
            ' The action must name the file written at the end of this method. Both use
            ' HTMLGreekLishTranslation(KeepOnlyLetters(name)) & ".php", so if one naming rule
            ' changes, the other must change with it.
            HTMLLines.Add("<form name=""myform"" action=""" & HTMLGreekLishTranslation(KeepOnlyLetters(SelectedScale.Name)) & ".php"" method=""POST"">")
        End If

        If WhatKindOfCreation = 2 Then
            PHPLines.Add("<?php")
            ' The generated PHP inspects the browser's user agent. Agents that look MathML-capable
            ' get application/xhtml+xml with an XHTML plus MathML doctype, and all others get
            ' text/html with a plain XHTML doctype; $mathml records which branch was taken.
            PHPLines.Add("if ((preg_match(""/Gecko|W3C_Validator|MathPlayer/"", $_SERVER[""HTTP_USER_AGENT""])")
            PHPLines.Add("&& !preg_match(""/Chimera|Camino|KHTML/"",$_SERVER[""HTTP_USER_AGENT""]))")
            PHPLines.Add("|| preg_match(""/Camino.*MathML-Enabled/"", $_SERVER[""HTTP_USER_AGENT""])){")
            PHPLines.Add(vbTab & "// BROWSER SUPPORTS MATHML")
            PHPLines.Add(vbTab & "$contenttype='application/xhtml+xml';")
            PHPLines.Add(vbTab & "$header='<?xml version=""1.0"" encoding=""utf-8""?><!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.1 plus MathML 2.0//EN"" ""http://www.w3.org/Math/DTD/mathml2/xhtml-math11-f.dtd"" >")
            PHPLines.Add(vbTab & "<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""en"">';")
            PHPLines.Add(vbTab & "$mathml=true;")
            PHPLines.Add("}else{")
            PHPLines.Add(vbTab & "// BROWSER PROBABLY DOESN'T SUPPORT MATHML")
            PHPLines.Add(vbTab & "$contenttype='text/html';")
            PHPLines.Add(vbTab & "$header='<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Strict//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-strict.dtd"">")
            PHPLines.Add(vbTab & "<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""en"" lang=""en"">';")
            PHPLines.Add(vbTab & "$mathml=false;")
            PHPLines.Add("}")
            PHPLines.Add("")
            PHPLines.Add("// PRINTS EITHER AN IMAGE OF THE EQUATION OR THE MATHML CONTENT")
            PHPLines.Add("function mathml($image,$math,$description){")
            PHPLines.Add(vbTab & "global $mathml;")
            PHPLines.Add(vbTab & "echo ($mathml) ? $math : '<img src=""math/'.$image.'.gif"" alt=""'.$description.'"" />';")
            PHPLines.Add("}")
            PHPLines.Add("")
            PHPLines.Add("// IF THEY CAN'T VIEW MATHML, LET THEM KNOW THE AVAILABLE OPTIONS")
            PHPLines.Add("function mathmlwarning(){")
            PHPLines.Add(vbTab & "global $mathml;")
            PHPLines.Add(vbTab & "if(!$mathml){")
            PHPLines.Add(vbTab & vbTab & "return '<p class=""warning"">" & StringsRepository.txtWhatToSayIfMATHMLIsNotSupported_gr & ".</p>';")
            PHPLines.Add(vbTab & "}")
            PHPLines.Add("}")
            PHPLines.Add("")
            PHPLines.Add("// SETTING THE charset IN THIS HEADER CALL CAUSES IT TO BE DISPLAYED")
            PHPLines.Add("// AS A DOCUMENT TREE IN INTERNET EXPLORER WITH MATHPLAYER")
            PHPLines.Add("header(""content-type: $contenttype"");")
            PHPLines.Add("echo $header;")
            PHPLines.Add("?>")
            PHPLines.Add("<head>")
            PHPLines.Add("<meta http-equiv=""Content-Type"" content=""<?php echo $contenttype; ?>; charset=utf-8"" />")
            ' Greek text on the PHP page goes through HTMLGreekTranslation, whereas the HTML page
            ' writes the same kind of text directly.
            PHPLines.Add("<title>" & HTMLGreekTranslation(SelectedScale.Name) & "</title>")
            PHPLines.Add("<style type=""text/css"">")
            PHPLines.Add(vbTab & "math {font-size:1.5em;}")
            PHPLines.Add("</style>")
            PHPLines.Add("</head>")
            PHPLines.Add("<body>")
            PHPLines.Add("<table border=""0"" width=""100%"">")
            PHPLines.Add("  <tbody>")
            PHPLines.Add("    <tr>")
            PHPLines.Add("      <th scope=""col"" bgcolor=""#3B6EBF"" height=""55""> <div align=""left"" ><font size=""4"" color=""#FFFFFF""><font color=""FFFFFF"">" & HTMLGreekTranslation(StringsRepository.txtAnswersEvaluationdd & SelectedScale.Name) & "</font></font></div></th>")
            PHPLines.Add("    </tr>")
            PHPLines.Add("  </tbody>")
            PHPLines.Add("</table>")
            If Len(Trim(SelectedScale.Description)) > 0 Then
                PHPLines.Add("<p> " & HTMLGreekTranslation(TransformLibreOfficeMathToMathML(SelectedScale.Description, False, False)) & "</p>")
            End If
            PHPLines.Add(" ")
            PHPLines.Add("<?php")
            PHPLines.Add("echo mathmlwarning();")
            ' These two ids are the values each $typeN is later set to. The scoring section tests
            ' $typeN against $IdTypeMultipleChoice to decide whether $qN is added to the score or
            ' only shown.
            PHPLines.Add("$IdTypeFreeAnswer = 1;")
            PHPLines.Add("$IdTypeMultipleChoice = 2;")
            PHPLines.Add("?>")
            PHPLines.Add("<?php")
            ' The VB flag becomes a PHP boolean literal, which the closing block tests before
            ' echoing the total.
            If ShowTheTotalScore Then
                PHPLines.Add("$ShowTotalScore = true;")
            Else
                PHPLines.Add("$ShowTotalScore = false;")
            End If
            PHPLines.Add("?>")
            PHPLines.Add("<?php")
            If ShowScoreForEachOneItem Then
                PHPLines.Add("$ShowScoreForAllItems = true;")
            Else
                PHPLines.Add("$ShowScoreForAllItems = false;")
            End If
            PHPLines.Add("?>")
        End If

        'Για κάθε στοιχείο της κλίμακας με τη σειρά εμφάνισης
        ItemNumber = 1
        ' Items are numbered from 1 in the order given by ItemOrderOfAppearance. The field names
        ' q1, q2 and so on, and the matching $qN and $typeN, depend on the scoring loop below
        ' walking the same list in the same order.
        For Each ItemInnerCode In SelectedScale.ItemOrderOfAppearance
            CurrentItem = ActiveItems(FindItemPositionInActiveListFromInnerCode(ItemInnerCode))
            ' A fresh object is created so that later reads of HowToAppearInWebPage have an object
            ' to read even when the item has no value correspondence.
            CurrentValueCorrespondence = New clsValueCorrespondence
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode Then
                CurrentValueCorrespondence = ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(CurrentItem.ValueCorrespondence))
            End If
            HTMLLines.Add("<TABLE WIDTH=""100%"" BORDER = ""0"">")
            HTMLLines.Add("<tbody>")
            HTMLLines.Add("<tr>")
            ' Any layout value other than 1, 2 or 3 is set to 1 before it is used, so the branches
            ' below only ever see those three values. Items without a value correspondence skip
            ' this step.
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode And CurrentValueCorrespondence.HowToAppearInWebPage <> 1 And CurrentValueCorrespondence.HowToAppearInWebPage <> 2 And CurrentValueCorrespondence.HowToAppearInWebPage <> 3 Then
                CurrentValueCorrespondence.HowToAppearInWebPage = 1
            End If
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode Then
                ' In layout 1 the prompt takes a 50% cell and the choices share the other half of
                ' the same row. In layouts 2 and 3 the prompt is added as bare text inside the
                ' row, without a cell.
                If CurrentValueCorrespondence.HowToAppearInWebPage = 1 Then
                    HTMLLines.Add("<td width= ""50%"" >" & StringsRepository.txtExersice & " " & ItemNumber & StringsRepository.txtst & TransformLibreOfficeMathToMathML(CurrentItem.Prompt, False, False) & "</td>")
                Else
                    HTMLLines.Add(StringsRepository.txtExersice & " " & ItemNumber & StringsRepository.txtst & TransformLibreOfficeMathToMathML(CurrentItem.Prompt, False, False))
                End If
            Else
                ' An item with no value correspondence is a free-answer item. Its prompt takes the
                ' full row width.
                HTMLLines.Add("<td width= ""100%"">" & StringsRepository.txtExersice & " " & ItemNumber & StringsRepository.txtst & TransformLibreOfficeMathToMathML(CurrentItem.Prompt, False, False) & "</td>")
            End If

            ' Inputs, whether a text box or radio buttons, are emitted only for kind 2. For other
            ' kinds the page lists the prompts alone, with no form fields.
            If WhatKindOfCreation = 2 Then
                PHPLines.Add("<?php")
                PHPLines.Add("if ($ShowScoreForAllItems)")
                PHPLines.Add("    {")
                PHPLines.Add("    }")
                PHPLines.Add("?>")
                If CurrentItem.ValueCorrespondence = NullValueCorrespondenceInnerCode Then
                    'Ελεύθερη απάντηση
                    HTMLLines.Add("<td width= ""50%""> <input type=""text"" name=""q" & ItemNumber & """ size=""50""></td>")
                    PHPLines.Add("<?php")
                    PHPLines.Add("$q" & ItemNumber & " = $_POST[""q" & ItemNumber & """]; /* Μεταβλητή στην οποία καταχωρείται η απόκριση (αλφαριθμητική) της " & ItemNumber & "ης ερώτησης : " & CurrentItem.Prompt & ", από την ενότητα : " & SelectedScale.Name & " */ ")
                    PHPLines.Add("$type" & ItemNumber & " = $IdTypeFreeAnswer;")
                    If SendAlsoEmail Then
                        PHPLines.Add("$bodyoftheemailmessage =  $bodyoftheemailmessage . """ & HTMLGreekLishTranslation("Απόκριση στην ερώτηση ") & ItemNumber & " : "" . $q" & ItemNumber & "; // Δημιουργεί την αναφορά για το email")
                    End If
                    PHPLines.Add("?>")
                Else
                    'Επιλογή από radio buttons
                    If CurrentValueCorrespondence.HowToAppearInWebPage = 2 Then
                        HTMLLines.Add("</tr>")
                        HTMLLines.Add("<tr>")
                    End If
                    ' ChoiceNumber moves in step with UserPrompt, and Values(ChoiceNumber - 1)
                    ' gives the value of the same choice. The two lists must therefore have the
                    ' same length and order.
                    ChoiceNumber = 1
                    For Each ChoicePrompt In CurrentValueCorrespondence.UserPrompt
                        ' In layout 3 each choice gets a full-width row of its own. The closing
                        ' pair of tags reopens a row so that the </tr> added after the loop still
                        ' balances.
                        If CurrentValueCorrespondence.HowToAppearInWebPage = 3 Then
                            HTMLLines.Add("</tr>")
                            HTMLLines.Add("<tr>")
                            ' The radio's value attribute is the number the PHP later adds to
                            ' $totalscore when this choice is posted.
                            HTMLLines.Add("<td width= ""100%""><input type=""radio"" name=""q" & ItemNumber & """ value=""" & CurrentValueCorrespondence.Values(ChoiceNumber - 1) & """> " & ChoicePrompt & "</td>")
                            HTMLLines.Add("</tr>")
                            HTMLLines.Add("<tr>")
                        ElseIf CurrentValueCorrespondence.HowToAppearInWebPage = 2 Then
                            ' The width is divided inside the loop, so a list with no prompts
                            ' never reaches the division. For example, 4 choices give 100 / 4 =
                            ' 25% each. InvariantCulture keeps a decimal point, as in "12.5",
                            ' rather than a comma under a Greek locale.
                            HorizontalCellWidth = 100 / CurrentValueCorrespondence.UserPrompt.Count
                            HTMLLines.Add("<td width= """ & HorizontalCellWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & "%"" ><input type=""radio"" name=""q" & ItemNumber & """ value=""" & CurrentValueCorrespondence.Values(ChoiceNumber - 1) & """> " & ChoicePrompt & "</td>")
                        ElseIf CurrentValueCorrespondence.HowToAppearInWebPage = 1 Then
                            ' In layout 1 the choices share only the half of the row the prompt
                            ' leaves free. For example, 4 choices give 50 / 4 = 12.5% each.
                            HalfCellWidth = 50 / CurrentValueCorrespondence.UserPrompt.Count
                            HTMLLines.Add("<td width= """ & HalfCellWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & "%"" ><input type=""radio"" name=""q" & ItemNumber & """ value=""" & CurrentValueCorrespondence.Values(ChoiceNumber - 1) & """> " & ChoicePrompt & "</td>")
                        End If
                        ChoiceNumber = ChoiceNumber + 1
                    Next
                    PHPLines.Add("<?php")
                    ' The prompt and scale name go into a PHP // comment, which ends at a line
                    ' break. Line feeds are therefore turned into spaces so the rest of the text
                    ' does not spill into code.
                    PHPLines.Add("$q" & ItemNumber & " = $_POST[""q" & ItemNumber & """]; // Μεταβλητή στην οποία καταχωρείται η απόκριση (επιλογή από radio buttons) της " & ItemNumber & "ης ερώτησης : " & Replace(CurrentItem.Prompt, vbLf, " ") & ", από την ενότητα : " & Replace(SelectedScale.Name, vbLf, " "))
                    PHPLines.Add("$type" & ItemNumber & " = $IdTypeMultipleChoice;")
                    PHPLines.Add("?>")
                End If
            End If
            ItemNumber = ItemNumber + 1
            HTMLLines.Add("</tr>")
            HTMLLines.Add("</tbody> ")
            HTMLLines.Add("</table> ")
        Next

        HTMLLines.Add("<hr>")
        ' The submit button and the closing form tag appear only for kind 2, matching the form
        ' opened above.
        If WhatKindOfCreation = 2 Then
            HTMLLines.Add("<input type=""submit"" value=""" & StringsRepository.txtSubmitPage & """>")
            HTMLLines.Add("</form>")
        End If
        HTMLLines.Add("<br />")
        HTMLLines.Add("<br />")
        ' Now is formatted in the current culture, so the stamp's format follows the machine that
        ' generates the page.
        HTMLLines.Add("<p><font size=""1"" color = ""#D0D0D0""> Δημιουργήθηκε από το λογισμικό <a href=""http://thematografos.example/thematografos.html"" target=""_blank"">Θεματογράφος</a> στις " & Now & " </font></p>")
        HTMLLines.Add("</body>")
        HTMLLines.Add("</html>")

        'Η σελίδα PHP που αξιολογεί τις απαντήσεις
        If WhatKindOfCreation = 2 Then
            PHPLines.Add("<?php")
            PHPLines.Add("  $totalscore = 0; ")
            If SendAlsoEmail Then
                PHPLines.Add("  $bodyoftheemailmessage = "" ""; ")
            End If
            PHPLines.Add("    echo(""<p>" & HTMLGreekTranslation("Αποτελέσματα") & "</p>"");")
            PHPLines.Add("?>")
            ItemNumber = 1
            ' This second pass repeats the first loop's order and numbering, so each emitted
            ' $typeN and $qN refer to variables set for the same item in the first pass.
            For Each ScoredItemInnerCode In SelectedScale.ItemOrderOfAppearance
                ScoredItem = ActiveItems(FindItemPositionInActiveListFromInnerCode(ScoredItemInnerCode))
                PHPLines.Add("<?php")
                PHPLines.Add("if ($type" & ItemNumber & " == $IdTypeMultipleChoice) ")
                PHPLines.Add("  { ")
                ' For a multiple-choice item the posted radio value is added to the total. For
                ' example, answers worth 2 and 3 give $totalscore = 5.
                PHPLines.Add("    $totalscore = $totalscore + $q" & ItemNumber & "; // Προσθέτει στο συνολικό σκορ την τιμή της μεταβλητής")
                If SendAlsoEmail Then
                    PHPLines.Add("    $bodyoftheemailmessage =  $bodyoftheemailmessage . """ & HTMLGreekLishTranslation("Βαθμολογία στην ερώτηση ") & ItemNumber & " : "" . $q" & ItemNumber & " . ""\n ""; // Δημιουργεί την αναφορά για το email")
                End If
                PHPLines.Add("if ($ShowScoreForAllItems)")
                PHPLines.Add("    {")
                ' Posted values are echoed through htmlspecialchars, so the markup a visitor
                ' submits is shown as text.
                PHPLines.Add("    echo("" <p>" & HTMLGreekTranslation("Βαθμολογία της απάντησης στην ερώτηση ") & ItemNumber & " : "" . htmlspecialchars($q" & ItemNumber & ", ENT_QUOTES, 'UTF-8') . ""</p>"");")
                PHPLines.Add("    }")
                PHPLines.Add("  } ")
                PHPLines.Add(" else ")
                PHPLines.Add("  { ")
                ' Free-answer items are reported and echoed, but they never change $totalscore.
                If SendAlsoEmail Then
                    PHPLines.Add("    $bodyoftheemailmessage =  $bodyoftheemailmessage . "" " & HTMLGreekLishTranslation("Απόκριση στην ερώτηση ") & ItemNumber & " : "" . $q" & ItemNumber & " . ""\n""; // Δημιουργεί την αναφορά για το email")
                End If
                PHPLines.Add("    echo(""<p>" & HTMLGreekTranslation("Απόκριση στην ερώτηση ") & ItemNumber & " : "" . htmlspecialchars($q" & ItemNumber & ", ENT_QUOTES, 'UTF-8') . "" </p> "");")
                PHPLines.Add("  } ")
                PHPLines.Add("?>")
                ItemNumber = ItemNumber + 1
            Next
            PHPLines.Add("<?php")
            PHPLines.Add("if ($ShowTotalScore)")
            PHPLines.Add(" {")
            ' The total is printed only when $ShowTotalScore, fixed at generation time, is true.
            PHPLines.Add("   echo(""<p>" & HTMLGreekTranslation(StringsRepository.txtYourTotalScoredd) & """); echo($totalscore);echo("" </p>"");")
            PHPLines.Add(" }")
            PHPLines.Add("?>")
            If SendAlsoEmail Then
                PHPLines.Add("<?php")
                ' The generated page loads PHPMailer from a path relative to itself on the server.
                ' require_once stops the script if that file is missing there.
                PHPLines.Add(" require_once(""phpmailer/class.phpmailer.php"");")
                PHPLines.Add(" // Δημιουργία αντικειμένου PHPMailer")
                PHPLines.Add(" $mail = new PHPMailer();")
                PHPLines.Add(" // Ορισμός χρήσης SMTP με authentication")
                PHPLines.Add(" $mail -> IsSMTP();")
                PHPLines.Add(" $mail -> SMTPAuth = true;")
                PHPLines.Add(" // Στοιχεία για την σύνδεση με τον server")
                ' PHPSingleQuotedString turns each setting into a PHP string literal. FromName and
                ' CharSet are instead placed between hand-written double quotes.
                PHPLines.Add(" $mail -> Host = " & PHPSingleQuotedString(EmailHost) & ";")
                PHPLines.Add(" $mail -> Username = " & PHPSingleQuotedString(UserSCHUsername) & ";")
                PHPLines.Add(" $mail -> Password = " & PHPSingleQuotedString(UserEmailPassword) & ";")
                PHPLines.Add(" // Στοιχεία αποστολέα")
                PHPLines.Add(" $mail -> From = " & PHPSingleQuotedString(UserSCHEmail) & ";")
                PHPLines.Add(" $mail -> FromName = """ & HTMLGreekLishTranslation(StringsRepository.txtThematografosQuestionnaireSubmit) & """;")
                PHPLines.Add(" // Παραλήπτες")
                PHPLines.Add(" $mail -> AddAddress(" & PHPSingleQuotedString(EmailAddressToReceiveData) & ", ""Thematografos"");")
                PHPLines.Add(" // Στοιχεία μηνύματος")
                PHPLines.Add(" $mail -> CharSet = """ & StringsRepository.txtCharSetForHTMLPage & """ ;")
                PHPLines.Add(" $mail -> Subject = " & PHPSingleQuotedString(HTMLGreekLishTranslation(StringsRepository.txtMultipleChoiceQuestionnaire & SelectedScale.Name) & " ") & ";")
                ' The mail body starts with the total score and then appends the per-item lines
                ' gathered in $bodyoftheemailmessage.
                PHPLines.Add(" $mail -> Body = """ & HTMLGreekLishTranslation(StringsRepository.txtTotalScoredd) & """ . $totalscore . "". " & HTMLGreekLishTranslation("\n Αναλυτικά : \n") & """ . $bodyoftheemailmessage . "" "";")
                PHPLines.Add(" // Αποστολή μηνύματος")
                ' When sending fails, the visitor sees the failure text followed by PHPMailer's
                ' ErrorInfo. Otherwise the visitor sees the success text.
                PHPLines.Add(" if(!$mail->Send()) ")
                PHPLines.Add(" {")
                PHPLines.Add(" echo '" & HTMLGreekTranslation(StringsRepository.txtCanNotSendEmailTryLater) & "';")
                PHPLines.Add(" echo '" & HTMLGreekTranslation("Σφάλμα mailer:") & "' . $mail->ErrorInfo;")
                PHPLines.Add(" } ")
                PHPLines.Add(" else ")
                PHPLines.Add(" {")
                PHPLines.Add(" echo '" & HTMLGreekTranslation(StringsRepository.txtEmailSendOK) & "';")
                PHPLines.Add(" }   ")
                PHPLines.Add("?>")
            End If
            PHPLines.Add("<br />")
            PHPLines.Add("<br />")
            PHPLines.Add("<p><font size=""1"" color = ""#D0D0D0""> " & HTMLGreekTranslation("Δημιουργήθηκε από το λογισμικό") & "<a href=""http://thematografos.example/thematografos.html"" target=""_blank"">" & HTMLGreekTranslation("Θεματογράφος") & "</a>" & HTMLGreekTranslation(" στις ") & Now & " </font></p>")
            PHPLines.Add("</body>")
            PHPLines.Add("</html>")
        End If

        'Εγγραφή του αρχείου HTML
        HTMLText = ""
        ' Every line, the last one included, ends with CRLF.
        For Each HTMLLine In HTMLLines
            HTMLText = HTMLText & HTMLLine & vbCrLf
        Next
        ' The HTML file name uses KeepOnlyLetters alone, while the PHP file name also passes
        ' through HTMLGreekLishTranslation. The two files can therefore have different base names.
        HTMLFilePath = txtDirectoryWherePageWillAppear & "\" & KeepOnlyLetters(SelectedScale.Name) & ".html"
        ' With append set to False, any existing file at this path is overwritten.
        HTMLWriter = My.Computer.FileSystem.OpenTextFileWriter(HTMLFilePath, False)
        HTMLWriter.Write(HTMLText)
        HTMLWriter.Close()

        'Εγγραφή του αρχείου PHP
        If WhatKindOfCreation = 2 Then
            ' The PHP file is built and written the same way as the HTML file, one CRLF-ended line
            ' at a time.
            Dim PHPText As String = ""
            Dim PHPWriter As System.IO.StreamWriter = Nothing
            Dim PHPFilePath As String
            For Each PHPLine As String In PHPLines
                PHPText = PHPText & PHPLine & vbCrLf
            Next
            PHPFilePath = txtDirectoryWherePageWillAppear & "\" & HTMLGreekLishTranslation(KeepOnlyLetters(SelectedScale.Name)) & ".php"
            PHPWriter = My.Computer.FileSystem.OpenTextFileWriter(PHPFilePath, False)
            PHPWriter.Write(PHPText)
            PHPWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' The button's current Text decides the mode. When it reads txtShowLess, the lists are rebuilt
    ''' with False and the label changes to txtShowAll, and the reverse happens on the next click,
    ''' so the label names what the next click does. A Text matching neither string changes nothing
    ''' except the refill.
    ''' </summary>
    Private Sub btnShowLessOrAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowLessOrAllpnlShowAll.Click
        Select Case btnShowLessOrAllpnlShowAll.Text
            Case StringsRepository.txtShowLess
                btnShowLessOrAllpnlShowAll.Text = StringsRepository.txtShowAll
                InitValueCorrespondenceListView(lstValueCorrespondence, False)
                InitItemListView(lstItems, False)
                InitScaleListView(lstScales, False)
            Case StringsRepository.txtShowAll
                btnShowLessOrAllpnlShowAll.Text = StringsRepository.txtShowLess
                InitValueCorrespondenceListView(lstValueCorrespondence, True)
                InitItemListView(lstItems, True)
                InitScaleListView(lstScales, True)
        End Select
        ' FillAllListView runs after every click, repopulating the lists whose columns the Init
        ' calls have just rebuilt.
        FillAllListView()
    End Sub

    Public Sub InitVerticalValueCorrespondence(ByRef ListToMake As ListView)
        ' Clear removes both columns and items, so the two columns added below are the only ones
        ' the list has.
        ListToMake.Clear()
        ListToMake.BackColor = ColorofTheListBackground
        ' OwnerDraw is only switched on here. When MakeOwnerDrawListView is False, the control
        ' keeps whatever OwnerDraw value it already had.
        If MakeOwnerDrawListView Then
            ListToMake.OwnerDraw = True
        End If
        ' Each column gets half the control's width, rounded by CInt to the nearest even integer
        ' on a tie. For example, a width of 301 gives 150.5, which becomes 150, and 303 gives
        ' 151.5, which becomes 152.
        Dim ColumnWidth As Integer = CInt(ListToMake.Width / 2)
        ListToMake.Columns.Add(StringsRepository.txtChoice, ColumnWidth, HorizontalAlignment.Center)
        ListToMake.Columns.Add(StringsRepository.txtValue, ColumnWidth, HorizontalAlignment.Center)
    End Sub

End Class
