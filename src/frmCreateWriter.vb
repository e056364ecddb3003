''' <summary>
''' A dialog that reads the answer-label style and working folder from frmScaleAssistant's shared
''' state, lets the user change them, and then asks frmScaleAssistant to create a document for the
''' scale named by InnerCodeOfScale. On load, the numeric answer-type code is turned into a checked
''' radio button. On Next, the checked button is turned back into that code before creation runs.
''' The form closes after either outcome.
''' </summary>
Public Class frmCreateWriter
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        'Tha kathorxei kai tha break giati einai disjoint choices ths selidas
        With frmScaleAssistant
            ' The codes do not follow button order: number-plus-dot is 4 and
            ' number-plus-parenthesis is 3, matching the load handler. If no button is checked,
            ' the previous code is kept.
            If rbtGrLetterPlusDot.Checked Then
                .TypeOfAnswersToAppear = 1
            ElseIf rbtLatinPlusDot.Checked Then
                .TypeOfAnswersToAppear = 2
            ElseIf rbtMultChoiceNumberplusDot.Checked Then
                .TypeOfAnswersToAppear = 4
            ElseIf rbtNumberPlusParenthesis.Checked Then
                .TypeOfAnswersToAppear = 3
            ElseIf rbtNothing.Checked Then
                .TypeOfAnswersToAppear = 6
            End If
        End With
        ' The success message appears only when creation returns normally; a failure is shown.
        Try
            frmScaleAssistant.CreateUniqueWriterDocumentFromScale(frmScaleAssistant.InnerCodeOfScale)
            frmScaleAssistant.MyPopUpMessage("Το έγγραφο δημιουργήθηκε επιτυχώς!", frmScaleAssistant.Width, frmScaleAssistant.Height, False, -1)
        Catch ex As Exception
            frmScaleAssistant.MyMessageBox(ex.Message, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText)
        End Try
        ' The dialog closes whether creation succeeded or raised an error.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmCreateWriter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Font = New Font(Me.Font.FontFamily, frmScaleAssistant.FormLetterSize - 1, FontStyle.Regular)
        frmScaleAssistant.SetColorsToForm(Me)
        frmScaleAssistant.SetColorsToButton(btnNext)
        frmScaleAssistant.SetColorsToButton(btnCancel)

        ' Any code other than 1, 2, 3, 4 or 6 leaves the radio buttons as designed.
        Select Case frmScaleAssistant.TypeOfAnswersToAppear
            Case 1
                Me.rbtGrLetterPlusDot.Checked = True
            Case 2
                Me.rbtLatinPlusDot.Checked = True
            Case 4
                Me.rbtMultChoiceNumberplusDot.Checked = True
            Case 3
                Me.rbtNumberPlusParenthesis.Checked = True
            Case 6
                Me.rbtNothing.Checked = True
        End Select

        txtWorkingDirectory.Text = frmScaleAssistant.WorkingDirectory
        ' The inner code is first turned into a position in ActiveScales, and the name is read
        ' from that entry.
        lblScaleShortName.Text = frmScaleAssistant.ActiveScales(frmScaleAssistant.FindScalePositionInActiveListFromInnerCode(frmScaleAssistant.InnerCodeOfScale)).Name
    End Sub

    Private Sub btnChangeDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDirectory.Click
        Dim mySelect As New System.Windows.Forms.FolderBrowserDialog()
        With mySelect
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = frmScaleAssistant.WorkingDirectory
            .Description = "Επιλέξτε το φάκελο εργασίας."

            ' Cancelling the browser leaves the text box unchanged.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWorkingDirectory.Text = .SelectedPath
            End If
        End With
    End Sub
End Class
