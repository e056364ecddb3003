' Collects the output options for turning the active scale into a web page, then hands them to
' frmScaleAssistant to do the generation. On load, the form copies the stored e-mail settings and
' working directory out of frmScaleAssistant and disables every e-mail control. The radio button
' and check box handlers then re-enable those controls as the user picks options. Continue checks
' the e-mail fields when they apply and writes the chosen values back into frmScaleAssistant. It
' then calls CreateHTMLDocumentFromQuestionnaire with a mode number and, when asked, saves the
' settings under HKEY_CURRENT_USER before closing.
Imports System.IO
Imports Microsoft.Win32
Public Class frmCreateHTML
#Region "Change the working directory (it will keep both the html and css files"
    Private Sub btnChangeDirectory_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeDirectory.Click
        ' The dialog is rooted at the Desktop and preselects the current working directory. Only
        ' OK copies the choice into the text box, and frmScaleAssistant.WorkingDirectory is not
        ' touched until Continue is pressed.
        Dim fldr As New FolderBrowserDialog
        With fldr
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = frmScaleAssistant.WorkingDirectory
            .Description = "Επιλέξτε το φάκελο εργασίας."

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtWorkingDirectory.Text = .SelectedPath
            End If
        End With
    End Sub
#End Region
#Region "This routine activates when the button btnContinue is pressed"
    Private Sub btnContinue_Click(send As System.Object, e As System.EventArgs) Handles btnContinue.Click
        Dim ShowPHPCode As Boolean = True
        With frmScaleAssistant
            '============================ASSIGNING VALUE TO OPTION VARIABLES. FROM RADIO BUTTONS===================
            .ShowTheTotalScore = Me.chkReportTotalScore.Checked
            .ShowScoreForEachOneItem = Me.chkReportValueForAllItems.Checked
            '========================ASSIGNING TO VARIABLES VALUES THAT ARE PASSED BY THE USER===================
            '================FIRST CHECK THAT ONE HAS TYPED VALUES IF THE CHECKBOX TO SEND E-MAIL IS CHCKED
            If Me.rbtHTMLWithPHP.Checked = True And Me.chkSendEmail.Checked = True Then
                ' Runs only for PHP with e-mail. If any of the six fields is empty, the user sees
                ' a message and the form stays open with nothing generated.
                If .TextBoxIsEmpty(Me.txtEmailHost) Or .TextBoxIsEmpty(Me.txtUserName) Or .TextBoxIsEmpty(Me.txtEmailPassword) Or .TextBoxIsEmpty(Me.txtEmailPassword2) Or .TextBoxIsEmpty(Me.txtEmaiSCHAddress) _
                Or .TextBoxIsEmpty(Me.txtEmailAddressToReceiveData) Then
                    .MyMessageBox(StringsRepository.txtPleaseFillTheBlankFields, StringsRepository.txtEmptyFields, StringsRepository.btnOKText, StringsRepository.btnAbortText)
                    Return
                End If
                ' Resetting both colours before comparing clears a mismatch highlight left by an
                ' earlier press.
                Me.txtEmailPassword.BackColor = .ColorofTheListBackground
                Me.txtEmailPassword2.BackColor = .ColorofTheListBackground
                ' String.Equals is an ordinal, case-sensitive comparison, so "Abc" and "abc" count
                ' as a mismatch.
                If Not String.Equals(Me.txtEmailPassword.Text, Me.txtEmailPassword2.Text) Then
                    .MyMessageBox("Το Password δεν ταιριάζει!", "Διορθώστε τις καταχωρήσεις!", StringsRepository.btnOKText, StringsRepository.btnAbortText)
                    Me.txtEmailPassword.BackColor = .ColorOfEmptyTextBox
                    Me.txtEmailPassword2.BackColor = .ColorOfEmptyTextBox
                    Return
                End If
            End If
            'Assigning value to the variable txtDirectoryWherePageWillAppear
            .txtDirectoryWherePageWillAppear = Me.txtWorkingDirectory.Text
            'Then assigning it also to the WorkingDirectory property
            frmScaleAssistant.WorkingDirectory = .txtDirectoryWherePageWillAppear
            '================================NOW WE ARE READY TO CREATE A HTML PAGE AND A CSS FILE===================
            '================================CASE 1: WE CREATE ONLY A HTML PAGE===================
            If Me.rbtSimpleHTML.Checked = True Then
                Try
                    ' Mode 1 with False builds the plain page. The branches below use mode 2, and
                    ' only the third passes True.
                    .CreateHTMLDocumentFromQuestionnaire(.InnerCodeOfScale, 1, False)
                    .MyMessageBox("Η ιστοσελίδα δημιουργήθηκε επιτυχώς και βρίσκεται στο φάκελο που προσδιορίσατε!", "Η διαδικασία ολοκληρώθηκε", StringsRepository.btnOKText, StringsRepository.btnAbortText)
                Catch ex As Exception
                    .MyMessageBox("Κάποιο πρόβλημα δεν επέτρεψε τη διαδικασία να ολοκληρωθεί! Δοκιμάστε αργότερα.", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText)
                End Try
                '===================HTML FOR php WITHOUT e-mail (2)=================================
            ElseIf Me.rbtHTMLWithPHP.Checked = True And Me.chkSendEmail.Checked = False Then
                Try
                    ' Mode 2 with False is the PHP page without e-mail, so no e-mail values are
                    ' copied into frmScaleAssistant here.
                    .CreateHTMLDocumentFromQuestionnaire(.InnerCodeOfScale, 2, False)
                    .MyMessageBox("Η ιστοσελίδα δημιουργήθηκε επιτυχώς και βρίσκεται στο φάκελο που προσδιορίσατε, μαζί με το συνοδευτικό php αρχείο. Για να μπορεί να εκτελεστεί πρέπει να το μεταφορτώσετε στο διακομιστή (server) στον οποίο φιλοξενείται η ιστοσελίδα σας!", "Η διαδικασία ολοκληρώθηκε", StringsRepository.btnOKText, StringsRepository.btnAbortText)
                Catch ex As Exception
                    .MyMessageBox("Κάποιο πρόβλημα δεν επέτρεψε τη διαδικασία να ολοκληρωθεί! Δοκιμάστε αργότερα.", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText)
                End Try
                '==================HTML FOR php, e-mail, so WE SHOULD ALSO PASS SHOWPHPCODE TO INDICATE WHETHER WE WILL HAVE THE PHP CODE INSERTED===============
            ElseIf Me.rbtHTMLWithPHP.Checked = True And Me.chkSendEmail.Checked = True Then
                ' The e-mail values reach frmScaleAssistant only on this path, right before
                ' generation, which presumably reads them from there. Only the first password box
                ' is copied, since the two boxes were shown equal above.
                .EmailHost = Me.txtEmailHost.Text
                .EmailAddressToReceiveData = Me.txtEmailAddressToReceiveData.Text
                .UserSCHUsername = Me.txtUserName.Text
                .UserEmailPassword = Me.txtEmailPassword.Text
                .UserSCHEmail = Me.txtEmaiSCHAddress.Text

                Try
                    ' ShowPHPCode is set to True at the top of the method and never changed, so
                    ' this path always passes True.
                    .CreateHTMLDocumentFromQuestionnaire(.InnerCodeOfScale, 2, ShowPHPCode)
                    .MyMessageBox("Η ιστοσελίδα δημιουργήθηκε επιτυχώς και βρίσκεται στο φάκελο που προσδιορίσατε μαζί με το συνοδευτικό php αρχείο. Για να μπορεί να εκτελεστεί πρέπει να το μεταφορτώσετε στο διακομιστή (server) στον οποίο φιλοξενείται η ιστοσελίδα σας!", "Η διαδικασία ολοκληρώθηκε", StringsRepository.btnOKText, StringsRepository.btnAbortText)
                Catch ex As Exception
                    ' A failure in any branch only shows a message. Execution then continues to
                    ' the registry save and Me.Close, so the form closes even when nothing was
                    ' written.
                    .MyMessageBox("Κάποιο πρόβλημα δεν επέτρεψε τη διαδικασία να ολοκληρωθεί! Δοκιμάστε αργότερα.", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText)
                End Try
            End If
        End With
        ' Disabling chkRememberEmail in chkSendEmail_CheckedChanged does not clear its Checked
        ' state. A box ticked earlier therefore still triggers this save after e-mail is switched
        ' off.
        If Me.chkRememberEmail.Checked Then
            Try
                With My.Computer

                    ' The working directory is stored as typed. The five e-mail values below go
                    ' through frmScaleAssistant.Cipher before being written, and the confirmation
                    ' password box is not stored.
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "WorkingDirectory", Me.txtWorkingDirectory.Text)
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "EmailHost", frmScaleAssistant.Cipher(Me.txtEmailHost.Text))
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "UserSCHUsername", frmScaleAssistant.Cipher(Me.txtUserName.Text))
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "UserEmailPassword", frmScaleAssistant.Cipher(Me.txtEmailPassword.Text))
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "UserSCHEmail", frmScaleAssistant.Cipher(Me.txtEmaiSCHAddress.Text))
                    .Registry.SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "EmailAddressToReceiveData", frmScaleAssistant.Cipher(Me.txtEmailAddressToReceiveData.Text))

                End With
            Catch
                ' On a registry failure, Return skips Me.Close, so the form stays open even though
                ' the page was already generated.
                frmScaleAssistant.MyMessageBox(StringsRepository.txtCanNotSaveToRegistry, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText)
                Return
            Finally
                ' Finally runs on both the success path and the Return above.
                My.Computer.Registry.CurrentUser.Close()
            End Try
        End If
        Me.Close()
    End Sub
#End Region
#Region "This routine closes the form"
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

    Private Sub frmCreateHTML_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The form uses the main form's font family at one point below FormLetterSize.
        Me.Font = New System.Drawing.Font(Me.Font.FontFamily, frmScaleAssistant.FormLetterSize - 1, FontStyle.Regular)
        With frmScaleAssistant
            .SetColorsToForm(Me)
            .SetColorsToButton(Me.btnCancel)
            .SetColorsToButton(Me.btnContinue)
            .SetColorsToButton(Me.btnChangeDirectory)
            .SetColorsToLabel(Me.Label8)
            .SetColorsToLabel(Me.Label1)
            .SetColorsToLabel(Me.Label2)
            .SetColorsToRadioButton(Me.rbtSimpleHTML)
            .SetColorsToRadioButton(Me.rbtHTMLWithPHP)
            '============WE READ E-MAIL INFORMATION FROM THE REGISTRY (EMAIL INFORMATION)
            Me.txtEmailHost.Text = .EmailHost
            Me.txtUserName.Text = .UserSCHUsername
            Me.txtEmailPassword.Text = .UserEmailPassword
            Me.txtEmailPassword2.Text = .UserEmailPassword
            Me.txtEmaiSCHAddress.Text = .UserSCHEmail
            Me.txtEmailAddressToReceiveData.Text = .EmailAddressToReceiveData
            '======================================================
        End With
        '==============ASSIGN DEFAULT VALUE, ETC
        Me.txtWorkingDirectory.Text = frmScaleAssistant.WorkingDirectory
        ' The plain HTML option is the default. All e-mail controls start disabled and are
        ' re-enabled only through the two CheckedChanged handlers.
        Me.rbtSimpleHTML.Checked = True
        Me.grbEmail.Enabled = False
        Me.Label2.Enabled = False
        Me.Label3.Enabled = False
        Me.Label4.Enabled = False
        Me.Label5.Enabled = False
        Me.Label6.Enabled = False
        Me.Label7.Enabled = False
        Me.txtEmailHost.Enabled = False
        Me.txtEmaiSCHAddress.Enabled = False
        Me.txtUserName.Enabled = False
        Me.txtEmailPassword.Enabled = False
        Me.txtEmailPassword2.Enabled = False
        Me.txtEmailAddressToReceiveData.Enabled = False
        Me.txtEmailPassword.Enabled = False
        Me.chkRememberEmail.Enabled = False
        ' The total score box starts ticked and disabled. Continue still reads its Checked value,
        ' so plain HTML output always gets ShowTheTotalScore = True.
        Me.chkReportTotalScore.Checked = True
        Me.chkReportTotalScore.Enabled = False
        Me.chkReportValueForAllItems.Enabled = False
        ' FindScalePositionInActiveListFromInnerCode turns InnerCodeOfScale into an index into
        ' ActiveScales, and the scale at that index supplies the name shown.
        Me.lblScaleShortName.Text = frmScaleAssistant.ActiveScales(frmScaleAssistant.FindScalePositionInActiveListFromInnerCode(frmScaleAssistant.InnerCodeOfScale)).Name
    End Sub

    '==========================ACTIVATE EMAIL OPTION IF RADIOBUTTON IS CHECKED AND DISABLE FOR OTHER OPTIONS
    Private Sub rbtHTMLWithPHP_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtHTMLWithPHP.CheckedChanged
        '=====================ACTIVATE EMAIL OPTION IF RADIOBUTTON IS CHECKED AND DISABLE FOR OTHER OPTIONS
        If Me.rbtHTMLWithPHP.Checked Then
            ' Switching to PHP output unlocks the report options and the e-mail group. Switching
            ' away locks them again but leaves their Checked values, which Continue still reads.
            Me.chkReportTotalScore.Enabled = True
            Me.chkReportValueForAllItems.Enabled = True
            Me.grbEmail.Enabled = True
        Else
            Me.chkReportTotalScore.Enabled = False
            Me.chkReportValueForAllItems.Enabled = False
            Me.grbEmail.Enabled = False
        End If
    End Sub

    '==========================ACTIVATE EMAIL OPTION IF CHECKBOX IS CHECKED AND DISABLE FOR OTHER OPTIONS
    Private Sub chkSendEmail_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSendEmail.CheckedChanged
        ' Toggles every field that the Continue validation checks, plus chkRememberEmail. The
        ' fields keep their text while disabled.
        If Me.chkSendEmail.Checked Then
            Me.chkRememberEmail.Enabled = True
            Me.Label2.Enabled = True
            Me.Label3.Enabled = True
            Me.Label4.Enabled = True
            Me.Label5.Enabled = True
            Me.Label6.Enabled = True
            Me.Label7.Enabled = True
            Me.txtEmailHost.Enabled = True
            Me.txtEmaiSCHAddress.Enabled = True
            Me.txtUserName.Enabled = True
            Me.txtEmailPassword.Enabled = True
            Me.txtEmailPassword2.Enabled = True
            Me.txtEmailAddressToReceiveData.Enabled = True
            Me.txtEmailPassword.Enabled = True
        Else
            Me.chkRememberEmail.Enabled = False
            Me.Label2.Enabled = False
            Me.Label3.Enabled = False
            Me.Label4.Enabled = False
            Me.Label5.Enabled = False
            Me.Label6.Enabled = False
            Me.Label7.Enabled = False
            Me.txtEmailHost.Enabled = False
            Me.txtEmaiSCHAddress.Enabled = False
            Me.txtUserName.Enabled = False
            Me.txtEmailPassword.Enabled = False
            Me.txtEmailPassword2.Enabled = False
            Me.txtEmailAddressToReceiveData.Enabled = False
            Me.txtEmailPassword.Enabled = False
        End If
    End Sub

End Class
