''' <summary>
''' Lets the user view and edit settings held on frmScaleAssistant. On load, the form's font,
''' colours and controls are filled from that form's properties. Submit writes the control states
''' back, calls SaveEnviromentToRegistry and closes. Abort closes without writing anything back, so
''' only Submit changes the shared settings. Paired Initialize and Save helpers translate the
''' answer-style radio buttons and the read-error choice to and from the stored values.
''' </summary>
Public Class frmOptions
    Dim ItsTheFirstTime As Boolean = True
    Dim LabelExist As Boolean = False
    Dim LabelgrbExamTypeExist As Boolean = False

    ''' <summary>
    ''' Maps the stored answer-style code to its radio button. The codes run 1, 2, 4, 3, 6 in button
    ''' order and must match SaveTypeOfAnswerToAppear. A value outside these, such as 5, checks no
    ''' button here.
    ''' </summary>
    Private Sub InitializeTypeOfAnswerToAppear()

        With frmScaleAssistant
            Select Case .TypeOfAnswersToAppear
                Case 1
                    rbtGrLetterPlusDot.Checked = True
                Case 2
                    rbtLatinPlusDot.Checked = True
                Case 4
                    rbtMultChoiceNumberplusDot.Checked = True
                Case 3
                    rbtNumberPlusParenthesis.Checked = True
                Case 6
                    rbtNothing.Checked = True
            End Select
        End With

    End Sub

    Private Sub InitializeSavePreferencesWithFiles()
        With frmScaleAssistant
            If .SaveAlsoPreferencesWithSaveFile Then chkSaveEnviroment.Checked = True _
            Else chkSaveEnviroment.Checked = False
        End With
    End Sub

    Private Sub InitializeErrorManagementWhileReadingDataFromFile()

        ' False selects the replace option, so one of the two buttons is always set.
        If frmScaleAssistant.InCaseOfNotCorrectReadingThenDelete Then rbtDeleteModules.Checked = True _
        Else rbtReplaceModules.Checked = True

    End Sub

    ''' <summary>
    ''' Inverse of InitializeTypeOfAnswerToAppear. If no button is checked, TypeOfAnswersToAppear
    ''' keeps its previous value.
    ''' </summary>
    Private Sub SaveTypeOfAnswerToAppear()

        With frmScaleAssistant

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

    End Sub

    ''' <summary>
    ''' Reads both check boxes into frmScaleAssistant, so the submit handler must run it before
    ''' saving to the registry.
    ''' </summary>
    Private Sub SaveSavePreferencesWithFiles()

        With frmScaleAssistant
            If chkSaveEnviroment.Checked Then .SaveAlsoPreferencesWithSaveFile = True _
            Else .SaveAlsoPreferencesWithSaveFile = False

            If chkSaveBackupFiles.Checked Then .KeepBackupFiles = True _
            Else .KeepBackupFiles = False

        End With

    End Sub
    Private Sub SaveErrorManagementWhileReadingDataFromFile()

        With frmScaleAssistant
            If rbtDeleteModules.Checked Then .InCaseOfNotCorrectReadingThenDelete = True _
            Else .InCaseOfNotCorrectReadingThenDelete = False

        End With

    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Form text is one point smaller than the main form's, so a FormLetterSize of 12 gives 11.
        Me.Font = New Font(Me.Font.FontFamily, frmScaleAssistant.FormLetterSize - 1, FontStyle.Regular)

        With frmScaleAssistant

            .SetColorsToForm(Me)
            .SetColorsToButton(btnAbort)
            .SetColorsToButton(btnSubmitChanges)

            txtWorkingDirectory.Text = .WorkingDirectory
            NumericUpDown1.Value = .MaxHistoryMemory
            chkSaveEnviroment.Checked = .SaveAlsoPreferencesWithSaveFile
            chkSaveBackupFiles.Checked = .KeepBackupFiles

        End With

        ' Runs after the direct copies above so the radio buttons reflect the current settings.
        InitializeTypeOfAnswerToAppear()
        InitializeSavePreferencesWithFiles()
        InitializeErrorManagementWhileReadingDataFromFile()
    End Sub

    Private Sub btnSubmitChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitChanges.Click

        With frmScaleAssistant
            .MaxHistoryMemory = NumericUpDown1.Value

            SaveTypeOfAnswerToAppear()
            SaveSavePreferencesWithFiles()
            SaveErrorManagementWhileReadingDataFromFile()

            ' A path that does not exist is ignored, and the previous working directory stays in
            ' place without any message.
            If My.Computer.FileSystem.DirectoryExists(txtWorkingDirectory.Text) Then
                .WorkingDirectory = txtWorkingDirectory.Text
            End If

            .KeepBackupFiles = chkSaveBackupFiles.Checked
            ' Called last so that the registry receives the values just copied from the controls.
            .SaveEnviromentToRegistry()
        End With

        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        ' Closes without copying control values back, so all edits are discarded.
        Me.Close()
    End Sub

    Private Sub btnChangeDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDirectory.Click
        ' frmScaleAssistant handles the directory choice, and this handler does not change
        ' txtWorkingDirectory itself.
        frmScaleAssistant.ChangeWorkingDirectory()
    End Sub
End Class
