Partial Public Class frmScaleAssistant
    Inherits Form

#Region "Code that handles the pop-up window."
    ''' <summary>
    ''' Builds a new pop-up window for each call, sizes it from the message, puts it at (X, Y) or
    ''' flips it above or to the left so it fits within this form's width and height, then fades it
    ''' in. The message is logged before anything is shown. A LineNumber of -1 means the height is
    ''' estimated from the text length. Any other value gives an exact line count.
    ''' </summary>
    Public Sub MyPopUpMessage(ByVal MessageText As String, ByVal X As Integer, ByVal Y As Integer, ByVal AppearGradually As Boolean, Optional LineNumber As Integer = -1)
        ' Every call creates a separate instance, so several pop-ups can be open at once.
        ' ClosePopUpWindow and the toolbar handlers close them all by form name.
        Dim frmPopUpWindow As New frmPopUpWindow

        ' First save what it is going to appear to the log file.
        KeepLogFile(MessageText)

        ' Define the parameters of the pop-up window.
        Dim PopUpWindowHeight As Integer
        ' Estimated height is the font height times (length / 50 + 4), where "/" is floating
        ' division and the result is rounded into an Integer. Example: font height 15 and a
        ' 120-character message give 15 * (2.4 + 4) = 96 pixels. With an explicit LineNumber of 3
        ' the height is 15 * 3 + 10 = 55.
        If LineNumber = -1 Then
            PopUpWindowHeight = frmPopUpWindow.txtPopUpMessage.Font.Height * ((MessageText.Length / 50) + 4)
        Else
            PopUpWindowHeight = frmPopUpWindow.txtPopUpMessage.Font.Height * LineNumber + 10
        End If

        ' The designer width is kept before the window is shrunk to zero, because it is needed
        ' both for the horizontal fit test and to restore the size afterwards.
        Dim PopUpWindowWidth As Integer = frmPopUpWindow.Width
        ' The window is shown at zero size, so nothing of it is visible at the wrong place or size
        ' until it has been moved and filled in.
        frmPopUpWindow.Width = 0
        frmPopUpWindow.Height = 0

        ' Now that everything is defined, show it.
        frmPopUpWindow.Show()

        ' Set the position of the pop-up window depending on if it fits inside the window or not. 
        If Y < Me.Height - PopUpWindowHeight Then
            ' The pop-up fits below Y. Example: with a form height of 600 and a pop-up of 96, any
            ' Y under 504 keeps its top edge at Y.
            frmPopUpWindow.Top = Y
        Else
            ' There is not enough room below, so the pop-up's bottom edge is placed at Y. Example:
            ' Y = 550 and height 96 give a top of 454.
            frmPopUpWindow.Top = Y - PopUpWindowHeight
        End If

        ' The same fit test runs horizontally against the saved designer width, so the pop-up
        ' opens to the left of X when it would pass the form's right edge.
        If X < Me.Width - PopUpWindowWidth Then
            frmPopUpWindow.Left = X
        Else
            frmPopUpWindow.Left = X - PopUpWindowWidth
        End If

        ' The text is set only after the window has been placed, and before the real size is
        ' restored.
        frmPopUpWindow.txtPopUpMessage.Text = MessageText

        ' Give these values here for nice updating.
        frmPopUpWindow.Width = PopUpWindowWidth
        ' The message box fills the whole pop-up, so its size follows the window's restored width
        ' and computed height.
        frmPopUpWindow.txtPopUpMessage.Width = frmPopUpWindow.Width
        frmPopUpWindow.Height = PopUpWindowHeight
        frmPopUpWindow.txtPopUpMessage.Height = PopUpWindowHeight

        ' Make the pop-up window appear gradually.
        frmPopUpWindow.Opacity = 0.01

        ' Opacity rises in nine steps from 0.1 to 0.9 with 10 ms pauses, which blocks this thread
        ' for about 90 ms. The pop-up ends at 0.9, slightly see-through, and Refresh forces each
        ' step to paint before the pause.
        For I = 10 To 90 Step 10
            ' On slower computers the appearing is not gradual.
            frmPopUpWindow.Opacity = I / 100
            frmPopUpWindow.Refresh()
            System.Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>
    ''' Closes every open pop-up by form name, the same call the toolbar handlers make before they
    ''' act.
    ''' </summary>
    Public Sub ClosePopUpWindow()
        CloseAll("frmPopUpWindow")
    End Sub

#End Region

#Region "Toolbar responses and the value correspondence panel"

    ''' <summary>
    ''' The toolbar image reuses the menu handler, so opening a file behaves the same from either
    ''' control.
    ''' </summary>
    Private Sub imgOpenFile_Click(sender As Object, e As EventArgs) Handles imgOpen.Click
        mnuOpen_Click(sender, e)
    End Sub

    Private Sub imgSaveFile_Click(sender As Object, e As EventArgs) Handles imgSave.Click
        ' Make sure that no other windows are open.
        CloseAll("frmPopUpWindow")

        ' Then save.
        mnuSave_Click(sender, e)
    End Sub

    Private Sub imgNewValueCorrespondence_Click(sender As Object, e As EventArgs) Handles imgNewValueCorrespondence.Click
        ' The panel is shown without resetting its fields. They are reset by
        ' InitializeNewValueCorrespondenceForm when the user aborts.
        ShowCreatePanel(pnlNewValueCorrespondence)
    End Sub

    Private Sub imgModifyValueCorrespondence_Click(sender As Object, e As EventArgs) Handles imgModifyValueCorrespondence.Click
        ' The manage tab is selected first, so the panel being shown is on the visible tab. The
        ' panel's contents are initialized only after that.
        tbMainControl.SelectedTab = tbManage
        ShowManagePanel(pnlModifyValueCorrespondence)

        InitpnlModifyValueCorrespondence()
    End Sub

    Private Sub imgNewItem_Click(sender As Object, e As EventArgs) Handles imgNewItem.Click
        ' Make sure that no other windows are open.
        CloseAll("frmPopUpWindow")

        ' Unlike the value-correspondence image, this handler shows the panel and then initializes
        ' it, so the item form starts fresh each time.
        ShowCreatePanel(pnlNewItem)
        InitpnlNewItem()
    End Sub

    Private Sub imgCreateScale_Click(sender As Object, e As EventArgs) Handles imgNewScale.Click
        ' Reuses the create-scale button handler, so both controls follow the same path.
        btnCreateScale_Click(sender, e)
    End Sub

    Private Sub imgUndo_Click(sender As Object, e As EventArgs) Handles imgUndo.Click
        ' Make sure that no other windows are open.
        CloseAll("frmPopUpWindow")

        ' Undo and redo close pop-ups first, so no message stays on screen describing a state that
        ' is about to change.
        SetBackwardEnviroment()
    End Sub

    Private Sub imgRedo_Click(sender As Object, e As EventArgs) Handles imgRedo.Click
        ' Make sure that no other windows are open.
        CloseAll("frmPopUpWindow")

        SetForwardEnviroment()
    End Sub

    ''' <summary>
    ''' The checks run in order, so if more than one panel is visible, the value-correspondence
    ''' panel (9) wins over the item panel (2), the scale panel (1) and the grid panel
    ''' (IdMultipleItems). 0 means no known panel.
    ''' </summary>
    Private Sub imgMathematicalSymbols_Click(sender As Object, e As EventArgs) Handles imgMathematicalSymbols.Click
        ' First let frmMathematicalFormulas know which panel called for mathematical formulas.
        If pnlNewValueCorrespondence.Visible Then
            FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        ElseIf pnlNewItem.Visible Then
            FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectCreateNewItem
        ElseIf pnlNewScaleOrQuestionnaire.Visible Then
            FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionsScale
        ElseIf pnlMultipleItems.Visible Then
            FormThatCallForMathematicalFormulas = IdMultipleItems
        Else
            ' 0 is the same value the abort handler stores to clear the caller marker.
            FormThatCallForMathematicalFormulas = 0
        End If

        ' The caller marker is set before Show, so its value is already in place when the formulas
        ' form opens.
        frmMathematicalFormulas.Show()
    End Sub

    Private Sub imgGetLibreOfficeOrOpenOffice_Click(sender As Object, e As EventArgs) Handles imgGetLibreOfficeOrOpenOffice.Click
        ' Make sure that no other windows are open.
        CloseAll("frmPopUpWindow")

        ' Opens a fixed download page in the system browser through OpenWebPage, which falls back
        ' to xdg-open when the direct start fails.
        OpenWebPage("http://el.libreoffice.org/download/?lang=el")
    End Sub

    ''' <summary>
    ''' Where the runtime cannot hand a URL to the desktop itself (Mono throws Win32Exception), the
    ''' URL goes to xdg-open.
    ''' </summary>
    Private Sub OpenWebPage(ByVal Url As String)
        Try
            System.Diagnostics.Process.Start(Url)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", Url)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with the keys of WayOfExportValCorrToHTML in enumeration order. The Integer
    ''' values of the pairs are not used here. The code stored later is the position plus one, so
    ''' the order of the entries decides which code each choice gets. Setting SelectedIndex to 0 on
    ''' an empty combo throws ArgumentOutOfRangeException, so the collection needs at least one
    ''' entry.
    ''' </summary>
    Private Sub InitializeExportToHTMLOptionsCombo()
        cmbHowToAppearToHTML.Items.Clear()
        For Each WOETH As KeyValuePair(Of String, Integer) In WayOfExportValCorrToHTML
            cmbHowToAppearToHTML.Items.Add(WOETH.Key)
        Next
        cmbHowToAppearToHTML.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clicking any box in the panel marks the value-correspondence panel as the caller and records
    ''' which box has focus. A symbol chosen later can then be placed in the right box.
    ''' </summary>
    Private Sub txtValCorrShortName_Click(sender As Object, e As EventArgs) Handles txtValCorrShortName.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceShortName
    End Sub

    ''' <summary>
    ''' Each option box handler below repeats this pair of assignments with its own identifier. Some
    ''' use SelectedObjectOnWhichTheUserClicks members and some use Id constants, as they stand.
    ''' </summary>
    Private Sub txtOption1_Click(sender As Object, e As EventArgs) Handles txtOption1.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtOption1
    End Sub

    Private Sub txtOption2_Click(sender As Object, e As EventArgs) Handles txtOption2.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtOption2
    End Sub

    Private Sub txtOption3_Click(sender As Object, e As EventArgs) Handles txtOption3.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtOption3
    End Sub

    Private Sub txtOption4_Click(sender As Object, e As EventArgs) Handles txtOption4.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption4
    End Sub

    Private Sub txtOption5_Click(sender As Object, e As EventArgs) Handles txtOption5.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption5
    End Sub

    Private Sub txtOption6_Click(sender As Object, e As EventArgs) Handles txtOption6.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption6
    End Sub

    Private Sub txtOption7_Click(sender As Object, e As EventArgs) Handles txtOption7.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption7
    End Sub

    Private Sub txtOption8_Click(sender As Object, e As EventArgs) Handles txtOption8.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption8
    End Sub

    Private Sub txtOption9_Click(sender As Object, e As EventArgs) Handles txtOption9.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = IdNewValueCorrespondenceOption9
    End Sub

    Private Sub txtOption10_Click(sender As Object, e As EventArgs) Handles txtOption10.Click
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionType
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtOption10
    End Sub

    ''' <summary>
    ''' Maps a position from 1 to 10 to that row's prompt text. Any other position returns the
    ''' txtSeemsToBeAProblemHere string instead of throwing.
    ''' </summary>
    Private Function GetUserPromptAtPosition(ByVal I As Integer) As String
        GetUserPromptAtPosition = StringsRepository.txtSeemsToBeAProblemHere
        Select Case I
            Case 1
                GetUserPromptAtPosition = txtOption1.Text
            Case 2
                GetUserPromptAtPosition = txtOption2.Text
            Case 3
                GetUserPromptAtPosition = txtOption3.Text
            Case 4
                GetUserPromptAtPosition = txtOption4.Text
            Case 5
                GetUserPromptAtPosition = txtOption5.Text
            Case 6
                GetUserPromptAtPosition = txtOption6.Text
            Case 7
                GetUserPromptAtPosition = txtOption7.Text
            Case 8
                GetUserPromptAtPosition = txtOption8.Text
            Case 9
                GetUserPromptAtPosition = txtOption9.Text
            Case 10
                GetUserPromptAtPosition = txtOption10.Text
        End Select
    End Function

    ''' <summary>
    ''' Writes the prompt text of one row. Positions outside 1 to 10 match no case and change
    ''' nothing, and passing Nothing clears the box.
    ''' </summary>
    Private Sub SetUserPromptAtPosition(ByVal I As Integer, ByVal What As String)
        Select Case I
            Case 1
                txtOption1.Text = What
            Case 2
                txtOption2.Text = What
            Case 3
                txtOption3.Text = What
            Case 4
                txtOption4.Text = What
            Case 5
                txtOption5.Text = What
            Case 6
                txtOption6.Text = What
            Case 7
                txtOption7.Text = What
            Case 8
                txtOption8.Text = What
            Case 9
                txtOption9.Text = What
            Case 10
                txtOption10.Text = What
        End Select
    End Sub

    ''' <summary>
    ''' Resets the row's value box to white, then marks it with ColorOfEmptyTextBox and returns
    ''' False if IsNumeric rejects the text. The result and the colour change go together, so
    ''' calling it also repaints the box. IsNumeric follows the current culture and accepts decimals
    ''' such as "3.5". Positions outside 1 to 10 return True.
    ''' </summary>
    Private Function ValueIsNumericAtPosition(ByVal I As Integer) As Boolean
        ValueIsNumericAtPosition = True

        Select Case I
            Case 1
                txtCorrVal1.BackColor = Color.White
                If Not IsNumeric(txtCorrVal1.Text) Then
                    txtCorrVal1.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 2
                txtCorrVal2.BackColor = Color.White
                If Not IsNumeric(txtCorrVal2.Text) Then
                    txtCorrVal2.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 3
                txtCorrVal3.BackColor = Color.White
                If Not IsNumeric(txtCorrVal3.Text) Then
                    txtCorrVal3.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 4
                txtCorrVal4.BackColor = Color.White
                If Not IsNumeric(txtCorrVal4.Text) Then
                    txtCorrVal4.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 5
                txtCorrVal5.BackColor = Color.White
                If Not IsNumeric(txtCorrVal5.Text) Then
                    txtCorrVal5.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 6
                txtCorrVal6.BackColor = Color.White
                If Not IsNumeric(txtCorrVal6.Text) Then
                    txtCorrVal6.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 7
                txtCorrVal7.BackColor = Color.White
                If Not IsNumeric(txtCorrVal7.Text) Then
                    txtCorrVal7.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 8
                txtCorrVal8.BackColor = Color.White
                If Not IsNumeric(txtCorrVal8.Text) Then
                    txtCorrVal8.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 9
                txtCorrVal9.BackColor = Color.White
                If Not IsNumeric(txtCorrVal9.Text) Then
                    txtCorrVal9.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
            Case 10
                txtCorrVal10.BackColor = Color.White
                If Not IsNumeric(txtCorrVal10.Text) Then
                    txtCorrVal10.BackColor = ColorOfEmptyTextBox
                    Return False
                End If
        End Select
    End Function

    ''' <summary>
    ''' Resets the prompt box to white, then marks it and returns True when the text is Nothing,
    ''' empty or only whitespace. For example, "   " counts as empty. Positions outside 1 to 10
    ''' return True without touching any box.
    ''' </summary>
    Private Function UserPromptIsEmptyAtPosition(ByVal I As Integer) As Boolean
        UserPromptIsEmptyAtPosition = True

        Select Case I
            Case 1
                txtOption1.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption1.Text) Then Return False
                txtOption1.BackColor = ColorOfEmptyTextBox
                Return True
            Case 2
                txtOption2.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption2.Text) Then Return False
                txtOption2.BackColor = ColorOfEmptyTextBox
                Return True
            Case 3
                txtOption3.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption3.Text) Then Return False
                txtOption3.BackColor = ColorOfEmptyTextBox
                Return True
            Case 4
                txtOption4.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption4.Text) Then Return False
                txtOption4.BackColor = ColorOfEmptyTextBox
                Return True
            Case 5
                txtOption5.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption5.Text) Then Return False
                txtOption5.BackColor = ColorOfEmptyTextBox
                Return True
            Case 6
                txtOption6.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption6.Text) Then Return False
                txtOption6.BackColor = ColorOfEmptyTextBox
                Return True
            Case 7
                txtOption7.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption7.Text) Then Return False
                txtOption7.BackColor = ColorOfEmptyTextBox
                Return True
            Case 8
                txtOption8.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption8.Text) Then Return False
                txtOption8.BackColor = ColorOfEmptyTextBox
                Return True
            Case 9
                txtOption9.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption9.Text) Then Return False
                txtOption9.BackColor = ColorOfEmptyTextBox
                Return True
            Case 10
                txtOption10.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtOption10.Text) Then Return False
                txtOption10.BackColor = ColorOfEmptyTextBox
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Same test as UserPromptIsEmptyAtPosition, but on the value boxes. A value of "  " is empty,
    ''' while "abc" is not empty here and is left to the numeric check.
    ''' </summary>
    Private Function ValueIsEmptyAtPosition(ByVal I As Integer) As Boolean
        ValueIsEmptyAtPosition = True

        Select Case I
            Case 1
                txtCorrVal1.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal1.Text) Then Return False
                txtCorrVal1.BackColor = ColorOfEmptyTextBox
                Return True
            Case 2
                txtCorrVal2.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal2.Text) Then Return False
                txtCorrVal2.BackColor = ColorOfEmptyTextBox
                Return True
            Case 3
                txtCorrVal3.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal3.Text) Then Return False
                txtCorrVal3.BackColor = ColorOfEmptyTextBox
                Return True
            Case 4
                txtCorrVal4.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal4.Text) Then Return False
                txtCorrVal4.BackColor = ColorOfEmptyTextBox
                Return True
            Case 5
                txtCorrVal5.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal5.Text) Then Return False
                txtCorrVal5.BackColor = ColorOfEmptyTextBox
                Return True
            Case 6
                txtCorrVal6.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal6.Text) Then Return False
                txtCorrVal6.BackColor = ColorOfEmptyTextBox
                Return True
            Case 7
                txtCorrVal7.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal7.Text) Then Return False
                txtCorrVal7.BackColor = ColorOfEmptyTextBox
                Return True
            Case 8
                txtCorrVal8.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal8.Text) Then Return False
                txtCorrVal8.BackColor = ColorOfEmptyTextBox
                Return True
            Case 9
                txtCorrVal9.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal9.Text) Then Return False
                txtCorrVal9.BackColor = ColorOfEmptyTextBox
                Return True
            Case 10
                txtCorrVal10.BackColor = Color.White
                If Not String.IsNullOrWhiteSpace(txtCorrVal10.Text) Then Return False
                txtCorrVal10.BackColor = ColorOfEmptyTextBox
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Returns the row's text converted implicitly to Integer, or 0 when the text is empty. The
    ''' conversion rounds to the nearest even number at halves, so "2.5" gives 2 and "3.5" gives 4.
    ''' Text that is not numeric, including whitespace only, makes the conversion throw
    ''' InvalidCastException, so the numeric check has to pass first. Positions outside 1 to 10
    ''' return 0.
    ''' </summary>
    Private Function GetCorrespondingValueAtPosition(ByVal I As Integer) As Integer
        GetCorrespondingValueAtPosition = 0

        Select Case I
            Case 1
                If Not String.IsNullOrEmpty(txtCorrVal1.Text) Then Return txtCorrVal1.Text
                Return 0
            Case 2
                If Not String.IsNullOrEmpty(txtCorrVal2.Text) Then Return txtCorrVal2.Text
                Return 0
            Case 3
                If Not String.IsNullOrEmpty(txtCorrVal3.Text) Then Return txtCorrVal3.Text
                Return 0
            Case 4
                If Not String.IsNullOrEmpty(txtCorrVal4.Text) Then Return txtCorrVal4.Text
                Return 0
            Case 5
                If Not String.IsNullOrEmpty(txtCorrVal5.Text) Then Return txtCorrVal5.Text
                Return 0
            Case 6
                If Not String.IsNullOrEmpty(txtCorrVal6.Text) Then Return txtCorrVal6.Text
                Return 0
            Case 7
                If Not String.IsNullOrEmpty(txtCorrVal7.Text) Then Return txtCorrVal7.Text
                Return 0
            Case 8
                If Not String.IsNullOrEmpty(txtCorrVal8.Text) Then Return txtCorrVal8.Text
                Return 0
            Case 9
                If Not String.IsNullOrEmpty(txtCorrVal9.Text) Then Return txtCorrVal9.Text
                Return 0
            Case 10
                If Not String.IsNullOrEmpty(txtCorrVal10.Text) Then Return txtCorrVal10.Text
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' PreDefinedNullNumericChoice is the sentinel for "no value". It clears the box instead of
    ''' writing the number, so an empty row can round-trip through a stored value correspondence.
    ''' </summary>
    Private Sub SetCorrespondingValueAtPosition(ByVal I As Integer, ByVal What As Integer)
        Select Case I
            Case 1
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal1.Clear()
                Else
                    txtCorrVal1.Text = What
                End If
            Case 2
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal2.Clear()
                Else
                    txtCorrVal2.Text = What
                End If
            Case 3
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal3.Clear()
                Else
                    txtCorrVal3.Text = What
                End If
            Case 4
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal4.Clear()
                Else
                    txtCorrVal4.Text = What
                End If
            Case 5
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal5.Clear()
                Else
                    txtCorrVal5.Text = What
                End If
            Case 6
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal6.Clear()
                Else
                    txtCorrVal6.Text = What
                End If
            Case 7
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal7.Clear()
                Else
                    txtCorrVal7.Text = What
                End If
            Case 8
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal8.Clear()
                Else
                    txtCorrVal8.Text = What
                End If
            Case 9
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal9.Clear()
                Else
                    txtCorrVal9.Text = What
                End If
            Case 10
                If What = PreDefinedNullNumericChoice Then
                    txtCorrVal10.Clear()
                Else
                    txtCorrVal10.Text = What
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Turning a group box on or off also turns all the controls inside it on or off, so one row's
    ''' prompt and value boxes follow together.
    ''' </summary>
    Private Sub PutEnabledAtPosition(ByVal I As Integer, ByVal Enabled As Boolean)

        Select Case I
            Case 1
                If Enabled Then
                    grboxOption1.Enabled = True
                Else
                    grboxOption1.Enabled = False
                End If
            Case 2
                If Enabled Then
                    grboxOption2.Enabled = True
                Else
                    grboxOption2.Enabled = False
                End If
            Case 3
                If Enabled Then
                    grboxOption3.Enabled = True
                Else
                    grboxOption3.Enabled = False
                End If
            Case 4
                If Enabled Then
                    grboxOption4.Enabled = True
                Else
                    grboxOption4.Enabled = False
                End If
            Case 5
                If Enabled Then
                    grboxOption5.Enabled = True
                Else
                    grboxOption5.Enabled = False
                End If
            Case 6
                If Enabled Then
                    grboxOption6.Enabled = True
                Else
                    grboxOption6.Enabled = False
                End If
            Case 7
                If Enabled Then
                    grboxOption7.Enabled = True
                Else
                    grboxOption7.Enabled = False
                End If
            Case 8
                If Enabled Then
                    grboxOption8.Enabled = True
                Else
                    grboxOption8.Enabled = False
                End If
            Case 9
                If Enabled Then
                    grboxOption9.Enabled = True
                Else
                    grboxOption9.Enabled = False
                End If
            Case 10
                If Enabled Then
                    grboxOption10.Enabled = True
                Else
                    grboxOption10.Enabled = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Boxes 1 to NumericUpDown1.Value are enabled, and the rest up to 11 are disabled. If the
    ''' count reaches that bound, the second loop does not run.
    ''' </summary>
    Private Sub EnableOptionBoxes()
        ' Example: a count of 3 enables rows 1 to 3 and disables rows 4 to 11. Positions above 10
        ' match no case in PutEnabledAtPosition.
        For I As Integer = 1 To NumericUpDown1.Value
            PutEnabledAtPosition(I, True)
        Next
        For I As Integer = NumericUpDown1.Value + 1 To 11
            PutEnabledAtPosition(I, False)
        Next
    End Sub

    ''' <summary>
    ''' Fills Buffer from the panel. Buffer gets a new inner code first, and the rows in use are
    ''' appended to its UserPrompt and Values lists, so any items it already holds stay in front of
    ''' the new ones. The values are read through GetCorrespondingValueAtPosition, so they must
    ''' already have passed the numeric check.
    ''' </summary>
    Private Sub GetValueCorrespondenceFromSubmitForm(ByRef Buffer As clsValueCorrespondence)
        Buffer.SetInnerCode()

        With Buffer
            ' A name that is empty after trimming is replaced by a default label plus the current
            ' date and time in the current culture's format. A non-blank name is kept untrimmed.
            If Len(Trim(txtValCorrShortName.Text)) = 0 Then
                .Name = StringsRepository.txtMultipleChoice & " " & Now()
            Else
                .Name = txtValCorrShortName.Text
            End If

            .DateSubmitted = Today()

            ' The stored code is 1-based. Combo index 0 becomes 1, and
            ' PrepareFormToModifyValueCorrespondence subtracts 1 to go back.
            .HowToAppearInWebPage = cmbHowToAppearToHTML.SelectedIndex + 1

            For I As Integer = 1 To NumericUpDown1.Value
                .UserPrompt.Add(GetUserPromptAtPosition(I))
                .Values.Add(GetCorrespondingValueAtPosition(I))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Stops at the first empty prompt, so only the rows up to it are recoloured. Example: with
    ''' rows 2 and 4 empty, row 1 turns white, row 2 is marked, and row 4 keeps its old colour.
    ''' </summary>
    Private Function EmptyPromptsExists() As Boolean
        EmptyPromptsExists = False
        For I As Integer = 1 To NumericUpDown1.Value
            If UserPromptIsEmptyAtPosition(I) Then Return True
        Next
    End Function

    ''' <summary>
    ''' Stops at the first empty value in the same way, so later empty rows are not marked in that
    ''' pass.
    ''' </summary>
    Private Function EmptyValuesExists() As Boolean
        EmptyValuesExists = False
        For I As Integer = 1 To NumericUpDown1.Value
            If ValueIsEmptyAtPosition(I) Then Return True
        Next
    End Function

    ''' <summary>
    ''' Returns False at the first non-numeric value, marking only that box, after resetting the
    ''' earlier rows to white.
    ''' </summary>
    Private Function AllValuesAreNumeric() As Boolean
        AllValuesAreNumeric = True
        For I As Integer = 1 To NumericUpDown1.Value
            If Not ValueIsNumericAtPosition(I) Then Return False
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the list with the entry at pos replaced by buffer, then clears and refills the same
    ''' ActiveValueCorrespondences instance, so every reference to that list sees the change.
    ''' Example: [A, B, C] with pos 1 becomes [A, buffer, C]. A pos equal to the count appends
    ''' buffer, and a larger pos throws inside the first loop.
    ''' </summary>
    Public Sub ReplaceValueCorrespondenceInTheActiveList(ByRef buffer As clsValueCorrespondence, ByVal pos As Integer)
        With Me
            Dim temp As New List(Of clsValueCorrespondence)
            Dim vc As clsValueCorrespondence

            ' First set the values with indexes before the pos, 
            ' if there are any at all.
            For I = 0 To pos - 1
                ' The entries before pos are copied unchanged. The range is empty when pos is 0.
                temp.Add(.ActiveValueCorrespondences(I))
            Next

            ' Now, add the new value correspondence.
            temp.Add(buffer)

            ' Last but not least, add the rest of the values added to the original list,
            ' if there are at all. 
            For I = pos + 1 To .ActiveValueCorrespondences.Count - 1
                ' The entry that was at pos is skipped, and the copying continues after it.
                temp.Add(.ActiveValueCorrespondences(I))
            Next

            ' Set the active list to what the temp holds.
            .ActiveValueCorrespondences.Clear()
            For Each vc In temp
                .ActiveValueCorrespondences.Add(vc)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns the panel to a blank two-row form with the submit caption and the first export
    ''' option selected.
    ''' </summary>
    Private Sub InitializeNewValueCorrespondenceForm()
        txtValCorrShortName.Text = Nothing
        btnSubmitNewValueCorrespondence.Text = StringsRepository.txtSubmitValueCorrespondence
        btnAbortNewValueCorrespondence.Text = StringsRepository.txtAbort

        InitializeExportToHTMLOptionsCombo()
        cmbHowToAppearToHTML.SelectedIndex = 0

        ' The loop clears the prompt and value boxes of all ten rows. Values are cleared through
        ' the sentinel rather than set to 0.
        For I = 0 To 10
            SetUserPromptAtPosition(I, Nothing)
            SetCorrespondingValueAtPosition(I, PreDefinedNullNumericChoice)
        Next
        ' Setting the count raises ValueChanged and re-enables the rows only if the value actually
        ' changes. If the count is already 2, the row enabling is left as it was.
        NumericUpDown1.Value = 2
    End Sub

    ''' <summary>
    ''' Loads the value correspondence with the given inner code into the panel and switches the
    ''' submit button to the modify caption. The rows are filled from the 0-based lists into
    ''' positions I + 1. Rows past the list's count are not cleared here, but they end up disabled
    ''' by the new count.
    ''' </summary>
    Public Sub PrepareFormToModifyValueCorrespondence(ByVal ValCorInnerCode As Integer)
        Dim vc As New clsValueCorrespondence
        vc = ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(ValCorInnerCode))

        txtValCorrShortName.Text = vc.Name
        For I = 0 To vc.UserPrompt.Count - 1
            SetUserPromptAtPosition(I + 1, vc.UserPrompt.Item(I))
            SetCorrespondingValueAtPosition(I + 1, vc.Values.Item(I))
        Next
        btnSubmitNewValueCorrespondence.Text = StringsRepository.txtModifyValueCorrespondence
        ' Setting the count after filling the rows enables exactly as many rows as the entry has
        ' prompts, through the ValueChanged handler.
        NumericUpDown1.Value = vc.UserPrompt.Count

        ' Repopulating the combo resets its selection to index 0 before the stored choice is
        ' applied.
        InitializeExportToHTMLOptionsCombo()
        ' We don't keep list of values selections to html to the log file. 
        ' So in the case we change button it is normal 
        ' to have null values here.
        If IsNothing(vc.HowToAppearInWebPage) Then
            cmbHowToAppearToHTML.SelectedText = ""
        Else
            ' Converts the stored 1-based code back to a combo index. For example, a stored 2
            ' selects index 1.
            cmbHowToAppearToHTML.SelectedIndex = vc.HowToAppearInWebPage - 1
        End If
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Keeps the enabled rows in step with the count whenever it changes, whether by the user or by
    ''' code.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        EnableOptionBoxes()
    End Sub

    ''' <summary>
    ''' Resets the fields, hides the create panel, and clears the caller marker to 0, the same value
    ''' used for "no known panel".
    ''' </summary>
    Private Sub btnAbortVC_Click(sender As Object, e As EventArgs) Handles btnAbortNewValueCorrespondence.Click
        InitializeNewValueCorrespondenceForm()
        ShowCreatePanel(Nothing)
        FormThatCallForMathematicalFormulas = 0
    End Sub

#End Region

End Class
