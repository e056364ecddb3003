' Sizes, places and colours the controls of the scale assistant form as fractions of the form, tab
' control and panel sizes rather than at fixed coordinates. PrepareControlButtonGroups sizes
' tbMainControl from the form. SetPanelPosition reads tbMainControl's size, so it matches the tab
' only after that has run. PreparepnlShowAll and PreparepnlNewValueCorrespondence then read their
' panel's current size. The SetColorsTo helpers share the MakeOwnerDrawListView switch and the
' ColorOfThe colour fields, and leave controls untouched while the switch is off. ShowCreatePanel
' and ShowManagePanel hide a fixed set of panels before showing the one asked for.
Partial Public Class frmScaleAssistant
    Inherits Form

    ''' <summary>
    ''' Applies the shared background and font colours only when MakeOwnerDrawListView is True;
    ''' otherwise the label keeps the colours it already had. The text box, rich text box and radio
    ''' button helpers below follow the same pattern.
    ''' </summary>
    Sub SetColorsToLabel(ByRef LabelToConsider As Label)

        If MakeOwnerDrawListView Then
            LabelToConsider.BackColor = ColorOfTheBackground
            LabelToConsider.ForeColor = ColorOfTheFont
        End If

    End Sub
    Sub SetColorsToTextBox(ByRef TextBoxToConsider As TextBox)

        If MakeOwnerDrawListView Then
            TextBoxToConsider.BackColor = ColorOfTheBackground
            TextBoxToConsider.ForeColor = ColorOfTheFont
        End If

    End Sub
    Sub SetColorsToRichTextBox(ByRef RichTextBoxToConsider As RichTextBox)

        If MakeOwnerDrawListView Then
            RichTextBoxToConsider.BackColor = ColorOfTheBackground
            RichTextBoxToConsider.ForeColor = ColorOfTheFont
        End If

    End Sub
    ''' <summary>
    ''' Buttons take ColorOfTheButtonsAndColumns as background instead of ColorOfTheBackground,
    ''' while the font colour is the same as for the other controls.
    ''' </summary>
    Sub SetColorsToButton(ByRef ButtonToConsider As Button)

        If MakeOwnerDrawListView Then
            ButtonToConsider.BackColor = ColorOfTheButtonsAndColumns
            ButtonToConsider.ForeColor = ColorOfTheFont
        End If

    End Sub
    Sub SetColorsToRadioButton(ByRef RButtonToConsider As RadioButton)

        If MakeOwnerDrawListView Then
            RButtonToConsider.BackColor = ColorOfTheBackground
            RButtonToConsider.ForeColor = ColorOfTheFont
        End If

    End Sub
    ''' <summary>
    ''' Besides the box itself, only the ForeColor of each control directly inside it is set; their
    ''' BackColor is left alone and controls nested one level deeper are not visited. An empty box
    ''' makes the loop run zero times.
    ''' </summary>
    Sub SetColorsToGroupBox(ByRef GroupBoxToConsider As GroupBox)

        If MakeOwnerDrawListView Then
            GroupBoxToConsider.BackColor = ColorOfTheBackground
            GroupBoxToConsider.ForeColor = ColorOfTheFont
            For ItemCounter As Integer = 0 To GroupBoxToConsider.Controls.Count - 1

                GroupBoxToConsider.Controls.Item(ItemCounter).ForeColor = ColorOfTheFont
            Next
        End If

    End Sub
    ''' <summary>
    ''' Fills the tab area with the panel: a 1% margin at top and left, a width of 96% of the tab
    ''' plus the width of btnMaximizelstScales, and a height reaching down to lblInformation's
    ''' height plus 50 pixels above the tab's bottom. Example with a 1000 x 600 tab, Offset 0, a
    ''' 30-wide button and a 20-high label: Top 6, Left 10, Width 990, Height 600 - 6 - 20 - 50 =
    ''' 524. A nonzero Offset moves the top down and shrinks the height by the same amount.
    ''' </summary>
    Private Sub SetPanelPosition(ByRef PanelToSet As Panel, Optional Offset As Integer = 0)

        ' Fractional products are rounded to whole pixels when stored in the Integer position and
        ' size properties.
        PanelToSet.Top = Offset + 0.01 * tbMainControl.Height
        PanelToSet.Left = 0.01 * tbMainControl.Width
        PanelToSet.Width = 0.96 * tbMainControl.Width + btnMaximizelstScales.Width
        PanelToSet.Height = tbMainControl.Height - PanelToSet.Top - lblInformation.Height - 50

    End Sub
    ''' <summary>
    ''' Hides all four creation panels first, so that afterwards at most the requested one of them
    ''' is visible. Passing Nothing only hides them and leaves the selected tab as it was. A real
    ''' panel also switches the tab control to tbCreate, which puts the panel on screen.
    ''' </summary>
    Sub ShowCreatePanel(WhatPanel As Panel)

        pnlNewItem.Visible = False
        pnlNewScaleOrQuestionnaire.Visible = False
        pnlNewValueCorrespondence.Visible = False
        pnlMultipleItems.Visible = False

        If Not IsNothing(WhatPanel) Then
            tbMainControl.SelectedTab = tbCreate
            WhatPanel.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Uses the same hide-then-show pattern for the two management panels, but the selected tab is
    ''' not changed, so WhatPanel is only seen if its tab is already selected.
    ''' </summary>
    Sub ShowManagePanel(WhatPanel As Panel)
        pnlShowAll.Visible = False
        pnlModifyValueCorrespondence.Visible = False

        If Not IsNothing(WhatPanel) Then
            WhatPanel.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Places one list view in pnlShowAll with the fractions PreparepnlShowAll uses for its three
    ''' lists: 90% wide, 20% high and 5% from the left. WhatList 2, 3 or 4 chooses a top of 5%, 40%
    ''' or 70% of the panel height, and any other value leaves Top unchanged. With a 500-high panel
    ''' the tops are 25, 200 and 350, and each list is 100 high.
    ''' </summary>
    Private Sub SetListViewSize(ByRef ListViewToPut As ListView, WhatList As Integer)
        ListViewToPut.Width = 0.9 * pnlShowAll.Width
        ListViewToPut.Height = 0.2 * pnlShowAll.Height
        ListViewToPut.Left = 0.05 * pnlShowAll.Width
        Select Case WhatList
            Case Is = 2
                ListViewToPut.Top = 0.05 * pnlShowAll.Height
            Case Is = 3
                ListViewToPut.Top = 0.4 * pnlShowAll.Height
            Case Is = 4
                ListViewToPut.Top = 0.7 * pnlShowAll.Height
        End Select
    End Sub
    ''' <summary>
    ''' Sizes tbMainControl to span the form below the tool and menu strips. SpareSpace is the form
    ''' height less both strips, and 1% of it is added as a gap under them. The bottom leaves room
    ''' for three heights of lblInformation. Example: with an 850-high form, 25-high strips and a
    ''' 20-high label, SpareSpace is 800, Top is 8 + 50 = 58 and Height is 850 - 58 - 60 = 732.
    ''' </summary>
    Private Sub PrepareControlButtonGroups()
        Dim SpareSpace As Integer

        ' Bottom minus Top is the form's own height.
        SpareSpace = Me.Bottom - Me.Top - ToolStrip1.Height - MenuStrip1.Height
        tbMainControl.Top = 0.01 * SpareSpace + ToolStrip1.Height + MenuStrip1.Height
        tbMainControl.Left = 0
        tbMainControl.Width = Me.Width
        tbMainControl.Height = Me.Height - tbMainControl.Top - 3 * lblInformation.Height
        ' The tab font is built from the form's font family at FormLetterSize in bold, while both
        ' panels laid out below use one point smaller in regular style.
        tbMainControl.Font = New Font(Font.FontFamily, FormLetterSize, FontStyle.Bold)
        tbMainControl.Visible = True

    End Sub

    ''' <summary>
    ''' Lays out btnSubmitToWriter, btnSubmitToCalc and btnSubmitToHTML in a row under lstScales, 3%
    ''' of the panel height below it. Each button is a third of the list's width, so together they
    ''' are about as wide as the list, and each is 5% of the panel height tall. Every value derives
    ''' from lstScales, so the list must be placed first. All three buttons start disabled. With a
    ''' 500-high panel the list ends at 125 and the buttons run from 140 to 165, clear of lstItems
    ''' at 200.
    ''' </summary>
    Private Sub SetButtonsAbovelstScales()

        btnSubmitToWriter.Top = lstScales.Bottom + 0.03 * pnlShowAll.Height
        btnSubmitToWriter.Left = lstScales.Left
        btnSubmitToWriter.Width = lstScales.Width / 3
        btnSubmitToWriter.Height = 0.05 * pnlShowAll.Height
        btnSubmitToWriter.Enabled = False

        ' The next two buttons copy the first one's size and start at the previous button's Right,
        ' so they sit edge to edge with no gap.
        btnSubmitToCalc.Top = btnSubmitToWriter.Top
        btnSubmitToCalc.Left = btnSubmitToWriter.Right
        btnSubmitToCalc.Width = btnSubmitToWriter.Width
        btnSubmitToCalc.Height = btnSubmitToWriter.Height
        btnSubmitToCalc.Enabled = False

        btnSubmitToHTML.Top = btnSubmitToWriter.Top
        btnSubmitToHTML.Left = btnSubmitToCalc.Right
        btnSubmitToHTML.Width = btnSubmitToWriter.Width
        btnSubmitToHTML.Height = btnSubmitToWriter.Height
        btnSubmitToHTML.Enabled = False

    End Sub
    ''' <summary>
    ''' Lays out the three lists of pnlShowAll at 5%, 40% and 70% of its height, the same positions
    ''' SetListViewSize gives for WhatList 2 to 4. Each list gets a title label above it and a
    ''' maximize button at its right edge. Every value is a fraction of pnlShowAll's current size,
    ''' so the panel needs its final size first.
    ''' </summary>
    Private Sub PreparepnlShowAll()
        Dim LabelTopOffset As Integer
        pnlShowAll.Font = New Font(Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)

        ' The title labels sit one thirty-fifth of the form height above their list, so a 700-high
        ' form gives 20 pixels.
        LabelTopOffset = Me.Height / 35

        lstScales.Width = 0.9 * pnlShowAll.Width
        lstScales.Height = 0.2 * pnlShowAll.Height
        lstScales.Top = 0.05 * pnlShowAll.Height
        lstScales.Left = 0.05 * pnlShowAll.Width
        ' Called at this point because the submit buttons are placed from lstScales' new bounds.
        SetButtonsAbovelstScales()

        lstItems.Width = 0.9 * pnlShowAll.Width
        lstItems.Height = 0.2 * pnlShowAll.Height
        lstItems.Top = 0.4 * pnlShowAll.Height
        lstItems.Left = 0.05 * pnlShowAll.Width


        lstValueCorrespondence.Width = 0.9 * pnlShowAll.Width
        lstValueCorrespondence.Height = 0.2 * pnlShowAll.Height
        lstValueCorrespondence.Top = 0.7 * pnlShowAll.Height
        lstValueCorrespondence.Left = 0.05 * pnlShowAll.Width

        ' Each maximize button is put against the right edge of its list, and the matching
        ' minimize button starts hidden.
        btnMaximizelstScales.Top = lstScales.Top
        btnMaximizelstScales.Left = lstScales.Left + lstScales.Width
        btnMinimizelstScales.Hide()
        lblAvailableScales.Top = lstScales.Top - LabelTopOffset
        ' Centres the label over the list by taking the list's centre minus half the label width.
        ' A list at left 50, 900 wide, with a 100-wide label gives 50 + 450 - 50 = 450.
        lblAvailableScales.Left = lstScales.Left + lstScales.Width / 2 - lblAvailableScales.Width / 2

        btnMaximizelstItems.Top = lstItems.Top
        btnMaximizelstItems.Left = lstItems.Left + lstItems.Width
        btnMinimizelstItems.Hide()
        lblAvailableItems.Top = lstItems.Top - LabelTopOffset
        lblAvailableItems.Left = lstItems.Left + lstItems.Width / 2 - lblAvailableItems.Width / 2

        btnMaximizelstValueCorrespondence.Top = lstValueCorrespondence.Top
        btnMaximizelstValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width
        btnMinimizelstValueCorrespondence.Hide()
        lblAvailableValueCorrespondence.Top = lstValueCorrespondence.Top - LabelTopOffset
        lblAvailableValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width / 2 - lblAvailableValueCorrespondence.Width / 2

    End Sub
    ''' <summary>
    ''' Lays out pnlNewValueCorrespondence in this order: a short-name row, then a row holding the
    ''' display combo box and grbNumeric, then ten option boxes in two columns of five, then the
    ''' abort and submit buttons. It reads sizes from grbNewScaleOrQuestionnaireLongName,
    ''' grbNumeric, btnCreateItem and btnNewScaleOrQuestionnaireSubmit without setting them. The
    ''' layout is therefore only consistent once those controls have their final sizes.
    ''' </summary>
    Private Sub PreparepnlNewValueCorrespondence()
        Dim InitialOffset As Integer
        Dim UsedSpace As Integer
        Dim HeightOfTopGroup As Integer
        Dim HeightLeftForGaps As Integer
        Dim WidthOfTheLeftTextBox As Integer
        Dim WidthOfTheRightTextBox As Integer
        Dim VerticalCenter As Integer
        Dim WidthOfOptionLabel As Integer
        Dim WidthOfCorrValLabel As Integer
        Dim WidthOfCorrValTextBox As Integer

        pnlNewValueCorrespondence.Font = New Font(Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)

        ' The colour helpers change these controls only when MakeOwnerDrawListView is True, while
        ' the text boxes below are set to white in every case.
        Call SetColorsToButton(btnAbortNewValueCorrespondence)
        Call SetColorsToButton(btnSubmitNewValueCorrespondence)
        Call SetColorsToLabel(Label1)
        Call SetColorsToLabel(Label2)
        Call SetColorsToLabel(Label3)
        Call SetColorsToLabel(Label4)
        Call SetColorsToLabel(Label5)
        Call SetColorsToLabel(Label6)
        Call SetColorsToLabel(Label7)
        Call SetColorsToLabel(Label8)
        Call SetColorsToLabel(Label9)
        Call SetColorsToLabel(Label10)
        Call SetColorsToLabel(Label11)
        Call SetColorsToLabel(Label12)
        Call SetColorsToLabel(Label13)
        Call SetColorsToLabel(Label14)
        Call SetColorsToLabel(Label15)
        Call SetColorsToLabel(Label16)
        Call SetColorsToLabel(Label17)
        Call SetColorsToLabel(Label18)
        Call SetColorsToLabel(Label19)
        Call SetColorsToLabel(Label20)
        Call SetColorsToLabel(Label22)
        Call SetColorsToLabel(Label23)
        Call SetColorsToLabel(Label37)
        txtOption1.BackColor = Color.White
        txtOption2.BackColor = Color.White
        txtOption3.BackColor = Color.White
        txtOption4.BackColor = Color.White
        txtOption5.BackColor = Color.White
        txtOption6.BackColor = Color.White
        txtOption7.BackColor = Color.White
        txtOption8.BackColor = Color.White
        txtOption9.BackColor = Color.White
        txtOption10.BackColor = Color.White
        txtValCorrShortName.BackColor = Color.White
        txtCorrVal1.BackColor = Color.White
        txtCorrVal2.BackColor = Color.White
        txtCorrVal3.BackColor = Color.White
        txtCorrVal4.BackColor = Color.White
        txtCorrVal5.BackColor = Color.White
        txtCorrVal6.BackColor = Color.White
        txtCorrVal7.BackColor = Color.White
        txtCorrVal8.BackColor = Color.White
        txtCorrVal9.BackColor = Color.White
        txtCorrVal10.BackColor = Color.White

        grbValCorrShortName.Top = 0.03 * pnlNewValueCorrespondence.Height
        grbValCorrShortName.Width = grbNewScaleOrQuestionnaireLongName.Width
        grbValCorrShortName.Left = grbNewScaleOrQuestionnaireLongName.Left
        grbValCorrShortName.Height = 0.1 * pnlNewValueCorrespondence.Height
        ' The text is assigned before Label20.Width is read, so any resize caused by the new text
        ' is already included in the short-name box width.
        Label20.Text = StringsRepository.txtShortName
        Label20.Left = 0.03 * grbValCorrShortName.Width
        ' The height follows 60% of grbNewScaleOrQuestionnaireLongName's height rather than
        ' grbValCorrShortName's.
        txtValCorrShortName.Height = 0.6 * grbNewScaleOrQuestionnaireLongName.Height
        ' The width is 90% of what remains after the label within 94% of the group width. With a
        ' 600-wide group and an 80-wide label this is 0.9 * (564 - 80) = 435.6, stored as 436.
        txtValCorrShortName.Width = 0.9 * (0.94 * grbValCorrShortName.Width - Label20.Width)
        txtValCorrShortName.Left = Label20.Right + 0.03 * grbValCorrShortName.Width
        ' VerticalCenter lies 60% down the group box. Each label and box in the row is centred on
        ' it by subtracting half its own height.
        VerticalCenter = 0.6 * grbValCorrShortName.Height
        Label20.Top = VerticalCenter - Label20.Height / 2
        txtValCorrShortName.Top = VerticalCenter - txtValCorrShortName.Height / 2

        grbHowToAppearoHTMLT.Top = grbValCorrShortName.Bottom + 0.01 * grbValCorrShortName.Width
        grbHowToAppearoHTMLT.Left = grbValCorrShortName.Left
        ' grbHowToAppearoHTMLT gets 80% of the panel width minus grbNumeric's current width, and
        ' grbNumeric is then placed 3% of the panel width to its right. The pair therefore spans
        ' 83% of the panel width from their shared left edge.
        grbHowToAppearoHTMLT.Width = 0.8 * pnlNewValueCorrespondence.Width - grbNumeric.Width
        grbHowToAppearoHTMLT.Height = grbValCorrShortName.Height

        VerticalCenter = 0.6 * grbHowToAppearoHTMLT.Height
        Label37.Top = VerticalCenter - Label37.Height / 2
        Label37.Left = Label20.Left
        cmbHowToAppearToHTML.Top = VerticalCenter - cmbHowToAppearToHTML.Height / 2
        cmbHowToAppearToHTML.Width = 0.8 * grbHowToAppearoHTMLT.Width - Label37.Width
        ' Giving the combo box the same left edge as the short-name box lines the two input fields
        ' up in one column.
        cmbHowToAppearToHTML.Left = txtValCorrShortName.Left

        grbNumeric.Left = grbHowToAppearoHTMLT.Right + 0.03 * pnlNewValueCorrespondence.Width
        grbNumeric.Top = grbHowToAppearoHTMLT.Top
        grbNumeric.Height = grbHowToAppearoHTMLT.Height
        Label1.Left = 0.03 * grbNumeric.Width
        NumericUpDown1.Left = Label1.Right + 0.03 * grbNumeric.Width

        VerticalCenter = 0.6 * grbNumeric.Height
        Label1.Top = VerticalCenter - Label1.Height / 2
        NumericUpDown1.Top = VerticalCenter - NumericUpDown1.Height / 2

        ' Vertical budget for the option boxes is 60% of the panel height. Of that, 80% goes to
        ' the five boxes of a column, each box getting a fifth, so one box is 9.6% of the panel
        ' height.
        UsedSpace = 0.6 * pnlNewValueCorrespondence.Height
        HeightOfTopGroup = 0.8 * UsedSpace
        grboxOption1.Height = 0.2 * HeightOfTopGroup
        grboxOption2.Height = 0.2 * HeightOfTopGroup
        grboxOption3.Height = 0.2 * HeightOfTopGroup
        grboxOption4.Height = 0.2 * HeightOfTopGroup
        grboxOption5.Height = 0.2 * HeightOfTopGroup
        grboxOption6.Height = 0.2 * HeightOfTopGroup
        grboxOption7.Height = 0.2 * HeightOfTopGroup
        grboxOption8.Height = 0.2 * HeightOfTopGroup
        grboxOption9.Height = 0.2 * HeightOfTopGroup
        grboxOption10.Height = 0.2 * HeightOfTopGroup
        InitialOffset = grbHowToAppearoHTMLT.Bottom + 0.01 * pnlNewValueCorrespondence.Height
        UsedSpace = 0.6 * pnlNewValueCorrespondence.Height
        ' The remaining 20% of the budget is split into six equal gaps. Box k sits k gaps plus k -
        ' 1 box heights below InitialOffset, which leaves one gap under the fifth box. With a
        ' 1000-high panel the boxes are 96 high and the gaps total 120, or 20 each. Box 1 then
        ' sits at InitialOffset + 20, box 2 at + 136 and box 5 at + 484, ending at + 580, which is
        ' 20 short of the 600 budget.
        HeightLeftForGaps = UsedSpace - 5 * grboxOption1.Height
        grboxOption1.Top = InitialOffset + 1 / 6 * HeightLeftForGaps + 0 * grboxOption1.Height
        grboxOption1.Width = 0.45 * pnlNewValueCorrespondence.Width
        grboxOption1.Left = grbValCorrShortName.Left
        ' Horizontal sizes for every option box come from box 1. The space not taken by the option
        ' and value labels is shared as 65% for the option text, 20% for the value text and the
        ' rest as gaps. Example: a 450-wide box with labels 50 and 60 wide leaves 340. That gives
        ' a 221-wide option box at left 64, the value label at 298, and a 68-wide value box at 365
        ' that ends at 433.
        WidthOfTheLeftTextBox = grboxOption1.Width - Label2.Width - Label3.Width
        WidthOfTheRightTextBox = 0.65 * WidthOfTheLeftTextBox
        WidthOfCorrValTextBox = 0.2 * WidthOfTheLeftTextBox
        WidthOfOptionLabel = Label2.Width
        WidthOfCorrValLabel = Label3.Width

        Label2.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption1.Width = WidthOfTheRightTextBox
        ' The option text box is not centred on VerticalCenter. It spans 25% to 85% of the box
        ' height, so its centre sits at 55%.
        txtOption1.Top = 0.25 * grboxOption1.Height
        txtOption1.Height = 0.6 * grboxOption1.Height
        txtCorrVal1.Width = WidthOfCorrValTextBox
        txtOption1.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label3.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal1.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        VerticalCenter = 0.6 * grboxOption1.Height
        Label2.Top = VerticalCenter - Label2.Height / 2
        Label3.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal1.Top = VerticalCenter - txtCorrVal1.Height / 2

        ' Rows 2 to 10 repeat row 1's offsets and reuse VerticalCenter and the heights of Label2,
        ' Label3 and txtCorrVal1, so they match row 1 only while their own labels and value boxes
        ' have those same heights. From here on, the label at the 2% position and the one before
        ' the value box form a different pair from row 1; in this row they are Label5 and Label4.
        grboxOption2.Top = InitialOffset + 2 / 6 * HeightLeftForGaps + 1 * grboxOption1.Height
        grboxOption2.Width = grboxOption1.Width
        grboxOption2.Left = grboxOption1.Left
        Label5.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption2.Width = WidthOfTheRightTextBox
        txtOption2.Top = txtOption1.Top
        txtOption2.Height = txtOption1.Height
        txtCorrVal2.Width = WidthOfCorrValTextBox
        txtOption2.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label4.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal2.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label4.Top = VerticalCenter - Label2.Height / 2
        Label5.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal2.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption3.Top = InitialOffset + 3 / 6 * HeightLeftForGaps + 2 * grboxOption1.Height
        grboxOption3.Width = grboxOption1.Width
        grboxOption3.Left = grboxOption1.Left
        Label7.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption3.Width = WidthOfTheRightTextBox
        txtOption3.Top = txtOption1.Top
        txtOption3.Height = txtOption1.Height
        txtCorrVal3.Width = WidthOfCorrValTextBox
        txtOption3.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label6.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal3.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label6.Top = VerticalCenter - Label2.Height / 2
        Label7.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal3.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption4.Top = InitialOffset + 4 / 6 * HeightLeftForGaps + 3 * grboxOption1.Height
        grboxOption4.Width = grboxOption1.Width
        grboxOption4.Left = grboxOption1.Left
        Label9.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption4.Width = WidthOfTheRightTextBox
        txtOption4.Top = txtOption1.Top
        txtOption4.Height = txtOption1.Height
        txtCorrVal4.Width = WidthOfCorrValTextBox
        txtOption4.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label8.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal4.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label9.Top = VerticalCenter - Label2.Height / 2
        Label8.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal4.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption5.Top = InitialOffset + 5 / 6 * HeightLeftForGaps + 4 * grboxOption1.Height
        grboxOption5.Width = grboxOption1.Width
        grboxOption5.Left = grboxOption1.Left
        Label19.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption5.Width = WidthOfTheRightTextBox
        txtOption5.Top = txtOption1.Top
        txtOption5.Height = txtOption1.Height
        txtCorrVal5.Width = WidthOfCorrValTextBox
        txtOption5.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label18.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal5.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label19.Top = VerticalCenter - Label2.Height / 2
        Label18.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal5.Top = VerticalCenter - txtCorrVal1.Height / 2

        ' Boxes 6 to 10 form the second column, with the same tops as boxes 1 to 5 but a left edge
        ' at 54% of the panel width.
        grboxOption6.Top = InitialOffset + 1 / 6 * HeightLeftForGaps + 0 * grboxOption1.Height
        grboxOption6.Width = grboxOption1.Width
        grboxOption6.Left = 0.54 * pnlNewValueCorrespondence.Width
        Label23.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption6.Width = WidthOfTheRightTextBox
        txtOption6.Top = txtOption1.Top
        txtOption6.Height = txtOption1.Height
        txtCorrVal6.Width = WidthOfCorrValTextBox
        txtOption6.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label22.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal6.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label23.Top = VerticalCenter - Label2.Height / 2
        Label22.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal6.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption7.Top = InitialOffset + 2 / 6 * HeightLeftForGaps + 1 * grboxOption1.Height
        grboxOption7.Width = grboxOption1.Width
        grboxOption7.Left = grboxOption6.Left
        Label11.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption7.Width = WidthOfTheRightTextBox
        txtOption7.Top = txtOption1.Top
        txtOption7.Height = txtOption1.Height
        txtCorrVal7.Width = WidthOfCorrValTextBox
        txtOption7.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label10.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal7.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label11.Top = VerticalCenter - Label2.Height / 2
        Label10.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal7.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption8.Top = InitialOffset + 3 / 6 * HeightLeftForGaps + 2 * grboxOption1.Height
        grboxOption8.Width = grboxOption1.Width
        grboxOption8.Left = grboxOption6.Left
        Label13.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption8.Width = WidthOfTheRightTextBox
        txtOption8.Top = txtOption1.Top
        txtOption8.Height = txtOption1.Height
        txtCorrVal8.Width = WidthOfCorrValTextBox
        txtOption8.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label12.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal8.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label13.Top = VerticalCenter - Label2.Height / 2
        Label12.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal8.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption9.Top = InitialOffset + 4 / 6 * HeightLeftForGaps + 3 * grboxOption1.Height
        grboxOption9.Width = grboxOption1.Width
        grboxOption9.Left = grboxOption6.Left
        Label15.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption9.Width = WidthOfTheRightTextBox
        txtOption9.Top = txtOption1.Top
        txtOption9.Height = txtOption1.Height
        txtCorrVal9.Width = WidthOfCorrValTextBox
        txtOption9.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label14.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal9.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label15.Top = VerticalCenter - Label2.Height / 2
        Label14.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal9.Top = VerticalCenter - txtCorrVal1.Height / 2

        grboxOption10.Top = InitialOffset + 5 / 6 * HeightLeftForGaps + 4 * grboxOption1.Height
        grboxOption10.Width = grboxOption1.Width
        grboxOption10.Left = grboxOption6.Left
        Label17.Left = 0.02 * WidthOfTheLeftTextBox
        txtOption10.Width = WidthOfTheRightTextBox
        txtOption10.Top = txtOption1.Top
        txtOption10.Height = txtOption1.Height
        txtCorrVal10.Width = WidthOfCorrValTextBox
        txtOption10.Left = WidthOfOptionLabel + 0.04 * WidthOfTheLeftTextBox
        Label16.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + 0.08 * WidthOfTheLeftTextBox
        txtCorrVal10.Left = WidthOfOptionLabel + WidthOfTheRightTextBox + WidthOfCorrValLabel + 0.1 * WidthOfTheLeftTextBox
        Label17.Top = VerticalCenter - Label2.Height / 2
        Label16.Top = VerticalCenter - Label3.Height / 2
        txtCorrVal10.Top = VerticalCenter - txtCorrVal1.Height / 2

        btnAbortNewValueCorrespondence.Text = StringsRepository.txtAbort
        btnAbortNewValueCorrespondence.Height = btnCreateItem.Height
        ' Centres the abort button vertically in the space between the last option box and the
        ' panel bottom. With a 1000-high panel, grboxOption10 ending at 680 and a 40-high button,
        ' Top is 680 + 160 - 20 = 820.
        btnAbortNewValueCorrespondence.Top = grboxOption10.Bottom + (pnlNewValueCorrespondence.Height - grboxOption10.Bottom) / 2 - btnAbortNewValueCorrespondence.Height / 2
        btnAbortNewValueCorrespondence.Width = 0.45 * pnlNewValueCorrespondence.Width
        btnAbortNewValueCorrespondence.Left = grboxOption1.Left
        ' The submit button shares the abort button's row, width fraction and height source, and
        ' its left edge follows btnNewScaleOrQuestionnaireSubmit.
        btnSubmitNewValueCorrespondence.Text = StringsRepository.txtSubmitValueCorrespondence
        btnSubmitNewValueCorrespondence.Height = btnCreateItem.Height
        btnSubmitNewValueCorrespondence.Top = btnAbortNewValueCorrespondence.Top
        btnSubmitNewValueCorrespondence.Width = 0.45 * pnlNewValueCorrespondence.Width
        btnSubmitNewValueCorrespondence.Left = btnNewScaleOrQuestionnaireSubmit.Left
    End Sub

End Class
