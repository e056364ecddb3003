' Lays out four panels of the form in code, sizing and placing each control as a fraction of its
' panel or group box, and adds text columns to the dgrMultipleitems grid. Each Prepare procedure
' sets the panel font to FormLetterSize - 1 and sets captions, mostly from StringsRepository. It
' then places controls from top to bottom, and each step reads the Top, Bottom, Left, Right or
' Width just set on earlier controls. The procedures share geometry: the new-item and
' multiple-items panels copy size and position from grbNewScaleOrQuestionnaireLongName, and the
' new-item submit button copies its Left from btnNewScaleOrQuestionnaireSubmit, so
' PreparepnlNewScaleOrQuestionnaire should run before them. Fractional results are Double values
' assigned to Integer properties, so they are rounded to whole pixels.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every Prepare procedure builds its panel font at one point smaller than this value, so a
    ''' value of 1 or less gives a size of 0 or below, which the Font constructor rejects with an
    ''' exception.
    ''' </summary>
    Public FormLetterSize As Integer 'The size of the font that is left by default in the form

    '---Controls of the value correspondence modify panel---

    Friend WithEvents pnlModifyValueCorrespondence As System.Windows.Forms.Panel
    ''' <summary>
    ''' Controls of the value-correspondence panel, declared WithEvents so that Handles clauses can
    ''' bind their events; PreparepnlModifyValueCorrespondence places them with lstModifyVCValCorr
    ''' in the upper part and lstModifyVCItems in the lower part.
    ''' </summary>
    Friend WithEvents btnModifyValCorrShowAllorLess As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents btnModifyVCDelete As System.Windows.Forms.Button
    Friend WithEvents lstModifyVCItems As System.Windows.Forms.ListView
    Friend WithEvents btnModifyVCModify As System.Windows.Forms.Button
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents btnModifyVCAbort As System.Windows.Forms.Button
    Friend WithEvents lstModifyVCValCorr As System.Windows.Forms.ListView

#Region "Procedures that are used to format the panels when they first appear"

    ''' <summary>
    ''' Reads the Width, Left and Height of grbNewScaleOrQuestionnaireLongName and the Left of
    ''' btnNewScaleOrQuestionnaireSubmit, so the result depends on those controls having been laid
    ''' out first.
    ''' </summary>
    Private Sub PreparepnlNewItem()
        'This procedure prepares the New Item Form (pnlNewItem) and formats its control items

        pnlNewItem.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)
        ' The vertical bands of the panel are 3% margin, 10% short name, 3% gap, 35% prompt, 3%
        ' gap and 35% choices, ending at 89%. For a 600 pixel panel the choices box runs from 324
        ' to 534, and the buttons are centred in the last 66 pixels.
        grbNewItemShortName.Top = 0.03 * pnlNewItem.Height
        grbNewItemShortName.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbNewItemShortName.Left = grbNewScaleOrQuestionnaireLongName.Left
        grbNewItemShortName.Height = 0.1 * pnlNewItem.Height
        Label24.Text = StringsRepository.txtShortName
        Label24.Left = 0.03 * grbNewItemShortName.Width

        ' The height is taken from the scale panel's long-name group box, not from
        ' grbNewItemShortName.
        txtNewItemShortName.Height = 0.6 * grbNewScaleOrQuestionnaireLongName.Height
        ' The text box gets 90% of what is left after 6% margins and the label. For example, a
        ' group 800 wide with a label 100 wide gives 0.9 * (752 - 100) = 586.8, rounded to 587.
        txtNewItemShortName.Width = 0.9 * (0.94 * grbNewItemShortName.Width - Label24.Width)
        txtNewItemShortName.Left = Label24.Right + 0.03 * grbNewItemShortName.Width

        ' The label and the text box are both centred on a line at 60% of the group height. A
        ' group 60 high gives a line at 36, so a text box 36 high starts at 18.
        Dim VerticalCenter As Integer = 0.6 * grbNewItemShortName.Height
        Label24.Top = VerticalCenter - Label24.Height / 2
        txtNewItemShortName.Top = VerticalCenter - txtNewItemShortName.Height / 2

        'grbItemPrompt
        grbItemPrompt.Height = 0.35 * pnlNewItem.Height
        grbItemPrompt.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbItemPrompt.Left = grbNewItemShortName.Left
        grbItemPrompt.Top = grbNewItemShortName.Bottom + 0.03 * pnlNewItem.Height

        'grbChoices
        grbChoices.Top = grbItemPrompt.Bottom + 0.03 * pnlNewItem.Height
        grbChoices.Height = 0.35 * pnlNewItem.Height
        grbChoices.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbChoices.Left = grbNewItemShortName.Left

        'Prepare grbItemPrompt
        Label27.Left = 0.03 * grbItemPrompt.Width
        ' The prompt box fills the middle 80% of its group, and the label is then centred on it
        ' vertically.
        txtItemPrompt.Top = 0.1 * grbItemPrompt.Height
        txtItemPrompt.Height = 0.8 * grbItemPrompt.Height
        Label27.Top = txtItemPrompt.Top + txtItemPrompt.Height / 2 - Label27.Height / 2
        txtItemPrompt.Left = Label27.Left + Label27.Width + 0.03 * grbItemPrompt.Width
        txtItemPrompt.Width = 0.5 * grbItemPrompt.Width
        ' The list fills from the prompt box's right edge to 94% of the group width and is then
        ' placed so that its right edge sits at 97%, which leaves a 3% gap on each side. For a
        ' group 800 wide with the prompt ending at 500, the width is 252 and Left is 524.
        lstSelectedVerticalValCorr.Width = 0.94 * grbItemPrompt.Width - (txtItemPrompt.Left + txtItemPrompt.Width)
        lstSelectedVerticalValCorr.Left = 0.97 * grbItemPrompt.Width - lstSelectedVerticalValCorr.Width
        lstSelectedVerticalValCorr.Height = txtItemPrompt.Height
        lstSelectedVerticalValCorr.Top = txtItemPrompt.Top

        'Prepare grbChoices
        lblFreeAnswer.Left = 0.03 * grbChoices.Width
        ' A fixed gap of 10 pixels lies between controls on one row. Each Left reads the Left
        ' and Width of the control before it, so these lines must stay in this order.
        rbtMultipleChoice.Left = lblFreeAnswer.Left + lblFreeAnswer.Width + 10
        rbtFreeAnswer.Left = rbtMultipleChoice.Left + rbtMultipleChoice.Width + 10

        ' All four controls of the choice row share this Top, at 13% of the group height.
        lblFreeAnswer.Top = 0.13 * grbChoices.Height
        rbtMultipleChoice.Top = lblFreeAnswer.Top
        rbtFreeAnswer.Top = lblFreeAnswer.Top

        chkRememberChoices.Top = lblFreeAnswer.Top
        chkRememberChoices.Left = rbtFreeAnswer.Left + rbtFreeAnswer.Width + 10

        TextBox3.Left = 0.03 * grbChoices.Width
        txtSolutionOfTheExercise.Left = TextBox3.Left + TextBox3.Width + 10
        txtSolutionOfTheExercise.Width = 0.8 * grbChoices.Width
        txtSolutionOfTheExercise.Height = 0.6 * grbChoices.Height
        ' The solution box begins one label height plus another 13% of the group height below the
        ' top of the row.
        txtSolutionOfTheExercise.Top = lblFreeAnswer.Top + lblFreeAnswer.Height + 0.13 * grbChoices.Height
        TextBox3.Top = txtSolutionOfTheExercise.Top + txtSolutionOfTheExercise.Height / 2
        ' lstAvailableValCorr takes exactly the same rectangle as txtSolutionOfTheExercise, so the
        ' two lie on top of each other.
        lstAvailableValCorr.Left = txtSolutionOfTheExercise.Left
        lstAvailableValCorr.Height = txtSolutionOfTheExercise.Height
        lstAvailableValCorr.Width = txtSolutionOfTheExercise.Width
        lstAvailableValCorr.Top = txtSolutionOfTheExercise.Top

        btnAbortNewItem.Text = StringsRepository.txtAbort
        btnAbortNewItem.Height = btnCreateItem.Height
        ' Centres the button vertically in the space between grbChoices and the bottom of the
        ' panel.
        btnAbortNewItem.Top = grbChoices.Bottom + (pnlNewItem.Height - grbChoices.Bottom) / 2 - btnAbortNewItem.Height / 2
        btnAbortNewItem.Width = 0.45 * pnlNewItem.Width
        btnAbortNewItem.Left = grbChoices.Left

        btnSubmitNewItem.Text = StringsRepository.txtSubmitItem
        btnSubmitNewItem.Height = btnCreateItem.Height
        btnSubmitNewItem.Top = btnAbortNewItem.Top
        btnSubmitNewItem.Width = 0.45 * pnlNewItem.Width
        ' Lines the submit button up with the scale panel's submit button, whose right edge
        ' PreparepnlNewScaleOrQuestionnaire aligns with the long-name group box.
        btnSubmitNewItem.Left = btnNewScaleOrQuestionnaireSubmit.Left

        Me.SetColorsToButton(btnAbortNewItem)
        Me.SetColorsToButton(btnSubmitNewItem)

        Me.SetColorsToLabel(Label1)
        Me.SetColorsToLabel(lblFreeAnswer)

        Me.SetColorsToTextBox(TextBox3)

        Me.SetColorsToRadioButton(rbtFreeAnswer)
        Me.SetColorsToRadioButton(rbtMultipleChoice)

    End Sub

    ''' <summary>
    ''' The vertical bands are 3% margin, 10% long name, 2% gap, 50% lists, 2% gap and 20%
    ''' description, ending at 87%; the buttons are centred in the remaining 13%.
    ''' </summary>
    Private Sub PreparepnlNewScaleOrQuestionnaire()
        'This procedure prepares the New Scale Form (pnlNewScaleOrQuestionnaire) and formats its control items

        pnlNewScaleOrQuestionnaire.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)

        TextBox1.Text = StringsRepository.txtChooceItemsForTheScale
        btnNewScaleOrQuestionnaireSubmit.Text = StringsRepository.txtSubmitScale
        Label30.Text = StringsRepository.txtScaleDescription
        TextBox8.Text = StringsRepository.txtInsertScaleDescription
        btnNewScaleOrQuestionnaireAbort.Text = StringsRepository.txtAbort
        ' This group box spans 98% of the panel width with a 1% margin on each side; the other
        ' panels reuse its Width, Left and Height.
        grbNewScaleOrQuestionnaireLongName.Top = 0.03 * pnlNewScaleOrQuestionnaire.Height
        grbNewScaleOrQuestionnaireLongName.Width = 0.98 * pnlNewScaleOrQuestionnaire.Width
        grbNewScaleOrQuestionnaireLongName.Left = 0.01 * pnlNewScaleOrQuestionnaire.Width
        grbNewScaleOrQuestionnaireLongName.Height = 0.1 * pnlNewScaleOrQuestionnaire.Height
        Label28.Text = StringsRepository.txtShortName

        Dim VerticalCenter As Integer

        Label28.Left = 0.03 * grbNewScaleOrQuestionnaireLongName.Width
        txtScaleOrQuestionnaireLongName.Height = 0.6 * grbNewScaleOrQuestionnaireLongName.Height
        ' Label28 gets its text above, so the Width read here belongs to the label as it is
        ' finally captioned.
        txtScaleOrQuestionnaireLongName.Width = 0.9 * (0.94 * grbNewScaleOrQuestionnaireLongName.Width - Label28.Width)
        txtScaleOrQuestionnaireLongName.Left = Label28.Left + Label28.Width + 0.03 * grbNewScaleOrQuestionnaireLongName.Width

        VerticalCenter = 0.6 * grbNewScaleOrQuestionnaireLongName.Height
        Label28.Top = VerticalCenter - Label28.Height / 2
        txtScaleOrQuestionnaireLongName.Top = VerticalCenter - txtScaleOrQuestionnaireLongName.Height / 2

        'Place grbListsScaleOrQuestionnaire
        grbListsScaleOrQuestionnaire.Top = grbNewScaleOrQuestionnaireLongName.Bottom + 0.02 * pnlNewScaleOrQuestionnaire.Height
        grbListsScaleOrQuestionnaire.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbListsScaleOrQuestionnaire.Left = grbNewScaleOrQuestionnaireLongName.Left
        grbListsScaleOrQuestionnaire.Height = 0.5 * pnlNewScaleOrQuestionnaire.Height

        'lstAvailableItemsOrScales and lstSelectedItemsOrScales
        Dim FreeWidth As Integer = grbListsScaleOrQuestionnaire.Width - TextBox1.Width - btnGoToSelected.Width
        lstAvailableItemsOrScales.Width = 0.45 * FreeWidth
        lstSelectedItemsOrScales.Width = 0.45 * FreeWidth
        lstAvailableItemsOrScales.Height = 0.8 * grbListsScaleOrQuestionnaire.Height
        lstSelectedItemsOrScales.Height = 0.8 * grbListsScaleOrQuestionnaire.Height
        lstAvailableItemsOrScales.Top = 0.1 * grbListsScaleOrQuestionnaire.Height
        lstSelectedItemsOrScales.Top = 0.1 * grbListsScaleOrQuestionnaire.Height

        'TextBox1
        TextBox1.Top = lstAvailableItemsOrScales.Top + lstAvailableItemsOrScales.Height / 2 - TextBox1.Height / 2

        FreeWidth = FreeWidth - 2 * lstAvailableItemsOrScales.Width - btnGoToSelected.Width
        TextBox1.Left = 0.1 * FreeWidth
        lstAvailableItemsOrScales.Left = TextBox1.Left + TextBox1.Width + 0.1 * FreeWidth
        btnGoToSelected.Left = lstAvailableItemsOrScales.Left + lstAvailableItemsOrScales.Width + 0.2 * FreeWidth
        btnReturnBack.Left = lstAvailableItemsOrScales.Left + lstAvailableItemsOrScales.Width + 0.2 * FreeWidth

        ' The space in the list's height not taken by two buttons is split so that btnGoToSelected
        ' sits about a third of the way down and btnReturnBack a third up from the bottom. With a
        ' list top of 20, a height of 160 and buttons 30 high, the Tops come out as 23 and 117.
        Dim VerticalSeperator As Integer = lstAvailableItemsOrScales.Height - 2 * btnGoToSelected.Height
        btnGoToSelected.Top = lstAvailableItemsOrScales.Top + VerticalSeperator / 3 - btnGoToSelected.Height
        ' btnReturnBack is positioned with btnGoToSelected.Height, so both buttons are placed as
        ' if they had the same height.
        btnReturnBack.Top = lstAvailableItemsOrScales.Bottom - VerticalSeperator / 3 - btnGoToSelected.Height

        ' Must follow the button placement above, because it reads btnGoToSelected.Left.
        lstSelectedItemsOrScales.Left = btnGoToSelected.Left + btnGoToSelected.Width + 0.2 * FreeWidth

        ' btnUp and btnDown sit flush against the right edge of the selected list; btnUp is
        ' aligned with its top and btnDown with its bottom.
        btnUp.Top = lstSelectedItemsOrScales.Top
        btnUp.Left = lstSelectedItemsOrScales.Right

        btnDown.Top = lstSelectedItemsOrScales.Bottom - btnDown.Height
        btnDown.Left = lstSelectedItemsOrScales.Right

        'Place grbScaleOrQuestionnaireDescription
        grbScaleOrQuestionnaireDescription.Top = grbListsScaleOrQuestionnaire.Bottom + 0.02 * pnlNewScaleOrQuestionnaire.Height
        grbScaleOrQuestionnaireDescription.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbScaleOrQuestionnaireDescription.Left = grbNewScaleOrQuestionnaireLongName.Left
        grbScaleOrQuestionnaireDescription.Height = 0.2 * pnlNewScaleOrQuestionnaire.Height
        Label30.Left = 0.03 * grbScaleOrQuestionnaireDescription.Width
        txtScaleOrQuestionnaireDescription.Left = Label30.Right + 0.03 * grbScaleOrQuestionnaireDescription.Width
        txtScaleOrQuestionnaireDescription.Width = 0.6 * grbScaleOrQuestionnaireDescription.Width
        ' The description box takes 60% of the width and 80% of the height, starting at 15%;
        ' Label30 and TextBox8 are then centred vertically on it.
        txtScaleOrQuestionnaireDescription.Height = 0.8 * grbScaleOrQuestionnaireDescription.Height
        txtScaleOrQuestionnaireDescription.Top = 0.15 * grbScaleOrQuestionnaireDescription.Height
        TextBox8.Left = txtScaleOrQuestionnaireDescription.Right + 0.03 * grbScaleOrQuestionnaireDescription.Width
        Label30.Top = txtScaleOrQuestionnaireDescription.Top + txtScaleOrQuestionnaireDescription.Height / 2 - Label30.Height / 2
        TextBox8.Top = txtScaleOrQuestionnaireDescription.Top + txtScaleOrQuestionnaireDescription.Height / 2 - TextBox8.Height / 2

        btnNewScaleOrQuestionnaireAbort.Text = StringsRepository.txtAbort
        btnNewScaleOrQuestionnaireAbort.Height = btnCreateItem.Height
        btnNewScaleOrQuestionnaireAbort.Top = grbScaleOrQuestionnaireDescription.Bottom + (pnlNewScaleOrQuestionnaire.Height - grbScaleOrQuestionnaireDescription.Bottom) / 2 - btnNewScaleOrQuestionnaireAbort.Height / 2
        btnNewScaleOrQuestionnaireAbort.Width = 0.45 * pnlNewScaleOrQuestionnaire.Width
        btnNewScaleOrQuestionnaireAbort.Left = grbScaleOrQuestionnaireDescription.Left

        btnNewScaleOrQuestionnaireSubmit.Text = StringsRepository.txtSubmitScale
        btnNewScaleOrQuestionnaireSubmit.Top = btnNewScaleOrQuestionnaireAbort.Top
        btnNewScaleOrQuestionnaireSubmit.Width = btnNewScaleOrQuestionnaireAbort.Width
        ' Right-aligns the submit button with the long-name group box, which mirrors the abort
        ' button at the left edge of the description group.
        btnNewScaleOrQuestionnaireSubmit.Left = grbNewScaleOrQuestionnaireLongName.Right - btnNewScaleOrQuestionnaireSubmit.Width
        btnNewScaleOrQuestionnaireSubmit.Height = btnNewScaleOrQuestionnaireAbort.Height

    End Sub

    Private Sub PreparepnlModifyValueCorrespondence()
        'This procedure prepares the Modify Value Correspondence form (pnlModifyValueCorrespondence) and formats its control items

        pnlModifyValueCorrespondence.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)

        Me.SetColorsToButton(btnModifyVCModify)
        Me.SetColorsToButton(btnModifyVCAbort)
        Me.SetColorsToButton(btnModifyVCDelete)

        Me.SetColorsToButton(btnModifyValCorrShowAllorLess)
        Me.SetColorsToLabel(Label35)
        Me.SetColorsToLabel(lbl1)

        ' These two captions are fixed literals here, not read from StringsRepository as on the
        ' other panels.
        lbl1.Text = "Με διπλό κλικ ή επιλέγοντας ""Μεταβολή"" μπορείτε να μεταβάλετε τα στοιχεία των ομάδων επιλογών"
        Label35.Text = "Ερωτήσεις που χρησιμοποιούν την επιλεγμένη ομάδα επιλογών"


        lstModifyVCValCorr.Left = 0.03 * pnlModifyValueCorrespondence.Width
        lstModifyVCValCorr.Width = 0.94 * pnlModifyValueCorrespondence.Width
        lstModifyVCValCorr.Height = 0.4 * pnlModifyValueCorrespondence.Height
        lbl1.Top = 0.03 * pnlModifyValueCorrespondence.Height
        ' Centres lbl1 horizontally over lstModifyVCValCorr, so it must follow the list's Left and
        ' Width.
        lbl1.Left = lstModifyVCValCorr.Left + lstModifyVCValCorr.Width / 2 - lbl1.Width / 2

        ' Adds Label35's own height to the gap, so the space above the label is its height plus 1%
        ' of the panel.
        Label35.Top = lstModifyVCValCorr.Bottom + Label35.Height + 0.01 * pnlModifyValueCorrespondence.Height
        lstModifyVCItems.Top = Label35.Bottom + 0.01 * pnlModifyValueCorrespondence.Height
        ' With Top at Label35.Bottom + 1%, this height puts the list's bottom exactly at the
        ' panel's bottom edge. For a panel 500 high and Label35.Bottom of 250, Top is 255 and
        ' Height is 245.
        lstModifyVCItems.Height = pnlModifyValueCorrespondence.Height - Label35.Bottom - 0.01 * pnlModifyValueCorrespondence.Height

        btnModifyVCDelete.Left = 0.03 * pnlModifyValueCorrespondence.Width
        btnModifyVCModify.Left = 0.03 * pnlModifyValueCorrespondence.Width
        btnModifyVCAbort.Left = 0.03 * pnlModifyValueCorrespondence.Width

        btnModifyVCDelete.Top = lstModifyVCItems.Top
        btnModifyVCModify.Top = lstModifyVCItems.Top + btnModifyVCDelete.Height + 0.01 * pnlModifyValueCorrespondence.Height
        ' The abort button's bottom lines up with the bottom of the items list, and therefore with
        ' the bottom of the panel.
        btnModifyVCAbort.Top = lstModifyVCItems.Bottom - btnModifyVCAbort.Height

        ' Reads btnModifyVCDelete.Right, so it must come after that button's Left is set; the
        ' width then puts the list's right edge at 97% of the panel.
        lstModifyVCItems.Left = btnModifyVCDelete.Right + 0.03 * pnlModifyValueCorrespondence.Width
        lstModifyVCItems.Width = 0.97 * pnlModifyValueCorrespondence.Width - lstModifyVCItems.Left

        ' Centres Label35 over the items list; this needs the list's final Left and Width from the
        ' two lines above.
        Label35.Left = lstModifyVCItems.Left + lstModifyVCItems.Width / 2 - Label35.Width / 2

        btnModifyValCorrShowAllorLess.Top = lstModifyVCValCorr.Top
        ' Puts the button directly left of the value-correspondence list, with its right edge
        ' touching the list's left edge at 3% of the panel width.
        btnModifyValCorrShowAllorLess.Left = lstModifyVCValCorr.Left - btnModifyValCorrShowAllorLess.Width
    End Sub

    ''' <summary>
    ''' Appends one text column to dgrMultipleitems. Any AWidth of zero or below, including the
    ''' default of -1, gives 150 pixels. Sortable picks automatic sorting or none.
    ''' </summary>
    Private Sub InsertColumnToDataGrid(ByVal clmName As String, ByVal HeaderText As String, _
                                           Optional ByVal AWidth As Int32 = -1, Optional ByVal AReadOnly As Boolean = False, _
                                           Optional ByVal AAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft, _
                                            Optional ByVal Sortable As Boolean = True)

        Dim NewColumn As New DataGridViewTextBoxColumn
        NewColumn.ValueType = GetType(String)
        NewColumn.Name = clmName
        NewColumn.HeaderText = HeaderText
        If AWidth > 0 Then
            NewColumn.Width = AWidth
        Else
            NewColumn.Width = 150
        End If
        NewColumn.ReadOnly = AReadOnly
        NewColumn.DefaultCellStyle.Alignment = AAlign
        If Not Sortable Then
            NewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Else
            NewColumn.SortMode = DataGridViewColumnSortMode.Automatic
        End If
        dgrMultipleitems.Columns.Add(NewColumn)

    End Sub

    ''' <summary>
    ''' The vertical bands are 3% margin, 10% name, 3% gap, 44% grid, 2% gap and 20% description,
    ''' ending at 82%; the buttons start at a fixed 85%.
    ''' </summary>
    Private Sub PreparepnlMultipleItems()
        'This procedure prepares the Multiple Items appearing in the Item creation for the dgrMultipleitems
        pnlMultipleItems.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)

        Me.SetColorsToButton(btnSubmitMultipleItems)
        Me.SetColorsToButton(btnAbortMultipleItems)

        Me.SetColorsToGroupBox(grbNameOfMultipleItemScale)
        Me.SetColorsToTextBox(TextBox2)

        grbNameOfMultipleItemScale.Top = 0.03 * pnlMultipleItems.Height
        grbNameOfMultipleItemScale.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbNameOfMultipleItemScale.Left = grbNewScaleOrQuestionnaireLongName.Left
        grbNameOfMultipleItemScale.Height = 0.1 * pnlMultipleItems.Height
        Label25.Text = StringsRepository.txtShortName
        Label25.Left = 0.03 * grbNewItemShortName.Width

        txtNameOfMultipleItemsScales.Height = 0.6 * grbNameOfMultipleItemScale.Height
        txtNameOfMultipleItemsScales.Width = 0.9 * (0.94 * grbNameOfMultipleItemScale.Width - Label25.Width)
        txtNameOfMultipleItemsScales.Left = Label25.Right + 0.03 * grbNameOfMultipleItemScale.Width

        Dim VerticalCenter As Integer = 0.6 * grbNameOfMultipleItemScale.Height
        Label25.Top = VerticalCenter - Label25.Height / 2
        txtNameOfMultipleItemsScales.Top = VerticalCenter - txtNameOfMultipleItemsScales.Height / 2

        ' The grid lines up with the name group on the left and takes the long-name group box's
        ' width.
        dgrMultipleitems.Left = grbNameOfMultipleItemScale.Left
        dgrMultipleitems.Width = grbNewScaleOrQuestionnaireLongName.Width
        dgrMultipleitems.Top = grbNameOfMultipleItemScale.Bottom + 0.03 * pnlMultipleItems.Height
        dgrMultipleitems.Height = 0.44 * pnlMultipleItems.Height

        grbMultipleItemsScaleDescription.Top = dgrMultipleitems.Bottom + 0.02 * pnlMultipleItems.Height
        grbMultipleItemsScaleDescription.Width = grbNameOfMultipleItemScale.Width
        grbMultipleItemsScaleDescription.Left = grbNameOfMultipleItemScale.Left
        grbMultipleItemsScaleDescription.Height = 0.2 * pnlMultipleItems.Height
        Label26.Text = StringsRepository.txtScaleDescription
        Label26.Left = 0.03 * grbMultipleItemsScaleDescription.Width
        txtMultipleItemScaleDescription.Left = Label26.Right + 0.03 * grbMultipleItemsScaleDescription.Width
        txtMultipleItemScaleDescription.Width = 0.6 * grbMultipleItemsScaleDescription.Width
        txtMultipleItemScaleDescription.Height = 0.8 * grbMultipleItemsScaleDescription.Height
        txtMultipleItemScaleDescription.Top = 0.15 * grbMultipleItemsScaleDescription.Height
        TextBox2.Left = txtMultipleItemScaleDescription.Right + 0.03 * grbMultipleItemsScaleDescription.Width
        Label26.Top = txtMultipleItemScaleDescription.Top + txtMultipleItemScaleDescription.Height / 2 - Label26.Height / 2
        TextBox2.Top = txtMultipleItemScaleDescription.Top + txtMultipleItemScaleDescription.Height / 2 - TextBox2.Height / 2

        btnSubmitMultipleItems.Text = StringsRepository.txtSubmitMultipleItems
        btnAbortMultipleItems.Text = StringsRepository.txtAbort
        ' Button heights are copied from btnInsertFromSheet.
        btnSubmitMultipleItems.Height = btnInsertFromSheet.Height
        btnAbortMultipleItems.Height = btnInsertFromSheet.Height
        btnSubmitMultipleItems.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)
        btnAbortMultipleItems.Font = New System.Drawing.Font(Font.FontFamily, FormLetterSize - 1, System.Drawing.FontStyle.Regular)
        btnSubmitMultipleItems.Top = 0.85 * pnlMultipleItems.Height
        btnAbortMultipleItems.Top = 0.85 * pnlMultipleItems.Height
        btnSubmitMultipleItems.Width = 0.45 * pnlMultipleItems.Width
        btnAbortMultipleItems.Width = 0.45 * pnlMultipleItems.Width
        ' The abort button starts at 1% of the panel width and the submit button ends at 99%; each
        ' is 45% wide, so a 10% gap separates them.
        btnAbortMultipleItems.Left = 0.01 * pnlMultipleItems.Width
        btnSubmitMultipleItems.Left = 0.99 * pnlMultipleItems.Width - btnSubmitMultipleItems.Width

    End Sub
#End Region

End Class
