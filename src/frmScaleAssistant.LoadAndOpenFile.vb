Imports System
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>Almost what name says. Initializes application, appearance, and settings</summary>
    Private Sub InitializeApplication()
        Dim CurrentDrive As String
        Dim SizeOfText As Single

        ' Me.Font is set from LetterSize before the screen-width adjustment. The fonts set later
        ' use the adjusted FormLetterSize.
        FormLetterSize = LetterSize    'FormLetterSize gets its value from module with global variables
        Me.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        SizeOfText = 0.6
        ' WorkingArea leaves out the taskbar, so the sizes here and below fit the usable part of
        ' the primary screen.
        Dim aRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Widths up to 800 use one point less and widths above 1024 use one point more. For
        ' example, with LetterSize 10 on a 1280-wide screen, FormLetterSize is 11 and the lists
        ' below get 10 point.
        Select Case aRectangle.Width
            'According to screen resolution set various settings for above and below font size,
            'picture size etc so that they are properly adjust
            Case Is <= 800
                FormLetterSize = LetterSize - 1
                SizeOfText = 0.65
            Case Is > 1024
                FormLetterSize = LetterSize + 1
                SizeOfText = 0.5
        End Select
        LoadDifficulties()                      'Loads measuring item difficulties
        LoadMathematicalSymbols()               'Loads mathematical symbols and upper-lower indices to Buffer
        LoadMathematicalSymbolsToCheckAtItemPrompt() 'Load mathematical symbols in a separate list
        LoadWaysOfExportValCorrAtHTML()          'Loads different ways a de factor in an item might be represented
        'the following function is located at module_App
        InitializeRegistry() 'Initialize settings for VBScript autoword file application
        'the scripts are looked for at the root of the drive the app currently runs on,
        'so the following code extracts the current drive of the app
        CurrentDrive = Mid(CurDir(), 1, 3)
        ' The first 3 characters of CurDir are used as the folder. With C:\Tools as the current
        ' directory, this gives C:\create_questionnaire_only_Item.vbs.
        txtVBScriptToExecuteForOnlyItemDocumentOption = CurrentDrive & "create_questionnaire_only_Item.vbs"
        txtVBScriptToExecuteForHierarhicalDocumentOption = CurrentDrive & "create_questionnaire_hierarhical.vbs"
        SetColorsToForm(Me)
        SetColorsToButton(btnSubmitToHTML)
        SetColorsToButton(btnSubmitToCalc)
        SetColorsToButton(btnSubmitToWriter)
        SetColorsToButton(btnCreateScale)
        SetColorsToButton(btnCreateItem)
        SetColorsToButton(btnCreateValueCorrespondence)
        SetColorsToButton(btnInsertFromSheet)
        SetColorsToButton(btnShowLessOrAllpnlShowAll)
        SetColorsToButton(btnShowLessOrAllpnlNewScaleOrQuestionnaire)
        SetInfoLabelText(StringsRepository.txtWelcomeToThematografos, True)
        ValueCorrespondenceToRemember = -1
        lstValueCorrespondence.FullRowSelect = True
        lstValueCorrespondence.CheckBoxes = False
        lstValueCorrespondence.Activation = ItemActivation.TwoClick
        lstValueCorrespondence.HideSelection = True
        lstItems.FullRowSelect = True
        lstItems.CheckBoxes = False
        lstItems.Activation = ItemActivation.TwoClick
        lstItems.HideSelection = True
        lstScales.CheckBoxes = False
        lstScales.FullRowSelect = True
        lstScales.Activation = ItemActivation.TwoClick
        lstAvailableItemsOrScales.FullRowSelect = True
        lstAvailableItemsOrScales.CheckBoxes = False
        lstAvailableItemsOrScales.Activation = ItemActivation.TwoClick
        lstAvailableItemsOrScales.HideSelection = True
        lstSelectedItemsOrScales.FullRowSelect = True
        lstSelectedItemsOrScales.CheckBoxes = False
        lstSelectedItemsOrScales.Activation = ItemActivation.TwoClick
        lstSelectedItemsOrScales.HideSelection = True
        ScaleIndex = 0
        ItemIndex = 0
        ValCorrIndex = 0
        ' The window is sized to the whole working area before the button row below is laid out
        ' from tbMainControl.
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Top = 0
        Me.Left = 0

        PrepareControlButtonGroups()
        imgGetLibreOfficeOrOpenOffice.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        ' And evaluates both checks. The image is shown only when neither LibreOffice nor
        ' OpenOffice is found.
        If LibreOfficeIsNotPresent() And
            OpenOfficeIsNotPresent() Then  'in other case Submit HTML will not work
            imgGetLibreOfficeOrOpenOffice.Visible = True
        Else
            imgGetLibreOfficeOrOpenOffice.Visible = False
        End If


        btnCreateValueCorrespondence.Text = txtNewValueCorrespondence
        ' Each button is a quarter of 98% of the tab width, and each one starts at the previous
        ' button's Right. With tbMainControl 1000 wide, the buttons are 245 wide and span 10 to
        ' 990.
        btnCreateValueCorrespondence.Width = 0.98 * tbMainControl.Width / 4
        btnCreateValueCorrespondence.Left = 0.01 * tbMainControl.Width
        btnCreateValueCorrespondence.Height = 0.05 * tbMainControl.Height
        btnCreateValueCorrespondence.Top = 0.01 * tbMainControl.Height

        btnCreateItem.Text = txtNewItem
        btnCreateItem.Width = btnCreateValueCorrespondence.Width
        btnCreateItem.Left = btnCreateValueCorrespondence.Right
        btnCreateItem.Height = btnCreateValueCorrespondence.Height
        btnCreateItem.Top = btnCreateValueCorrespondence.Top

        btnInsertFromSheet.Text = txtMultipleItemInsertion
        btnInsertFromSheet.Width = btnCreateValueCorrespondence.Width
        btnInsertFromSheet.Left = btnCreateItem.Right
        btnInsertFromSheet.Height = btnCreateValueCorrespondence.Height
        btnInsertFromSheet.Top = btnCreateValueCorrespondence.Top

        btnCreateScale.Text = txtNewScale
        btnCreateScale.Width = btnCreateValueCorrespondence.Width
        btnCreateScale.Left = btnInsertFromSheet.Right
        btnCreateScale.Height = btnCreateValueCorrespondence.Height
        btnCreateScale.Top = btnCreateValueCorrespondence.Top


        btnCreateScale.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Bold)
        btnCreateItem.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Bold)
        btnCreateValueCorrespondence.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Bold)
        btnInsertFromSheet.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Bold)

        ' The panels are placed just below the button row, so this must run after the buttons are
        ' positioned.
        SetPanelPosition(pnlNewScaleOrQuestionnaire, btnCreateItem.Bottom)
        SetPanelPosition(pnlNewItem, btnCreateItem.Bottom)
        SetPanelPosition(pnlNewValueCorrespondence, btnCreateItem.Bottom)
        SetPanelPosition(pnlMultipleItems, btnCreateItem.Bottom)
        SetPanelPosition(pnlShowAll, 0)
        SetPanelPosition(pnlModifyValueCorrespondence, 0)


        StStrfrmScaleAssistant.BackColor = ColorOfTheBackground


        PreparepnlShowAll()
        PreparepnlNewScaleOrQuestionnaire()
        PreparepnlNewValueCorrespondence()
        PreparepnlNewItem()
        PreparepnlModifyValueCorrespondence()
        PreparepnlMultipleItems()

        ShowManagePanel(pnlShowAll)
        ' The handler is called directly with Nothing for sender and e, so it must not use them.
        btnMaximizelstScales_Click(Nothing, Nothing) 'That is to have full Scales list
        ShowCreatePanel(pnlMultipleItems)
        InitMultipleItemDataGrid()
        InitializeApplicationIO()

        'Next block of code aligns the buttons "Click to Show Less" inside panel "Items in Questionnaire"
        btnShowLessOrAllpnlShowAll.Left = lstScales.Left - btnShowLessOrAllpnlShowAll.Width
        btnShowLessOrAllpnlShowAll.Top = lstScales.Top
        btnShowLessOrAllpnlShowAll.Text = txtShowLess
        btnShowLessOrAllpnlNewScaleOrQuestionnaire.Left = lstAvailableItemsOrScales.Left - btnShowLessOrAllpnlNewScaleOrQuestionnaire.Width
        btnShowLessOrAllpnlNewScaleOrQuestionnaire.Top = lstAvailableItemsOrScales.Top
        btnShowLessOrAllpnlNewScaleOrQuestionnaire.Text = txtShowLess


        lstModifyVCValCorr.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstValueCorrespondence.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstModifyVCItems.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstItems.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstScales.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstAvailableItemsOrScales.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstSelectedItemsOrScales.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstAvailableValCorr.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lstSelectedVerticalValCorr.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lblInformation.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        lblSummary.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        frmCreateHTML.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)
        frmCreateWriter.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)

        ' The list views get their fonts above before they are initialised here.
        InitVerticalValueCorrespondence(lstSelectedVerticalValCorr)
        InitValueCorrespondenceListView(lstAvailableValCorr, True)
        InitValueCorrespondenceListView(lstValueCorrespondence, True)
        InitValueCorrespondenceListView(lstModifyVCValCorr, True)
        InitItemListView(lstModifyVCItems, True)
        InitItemListView(lstItems, True)
        InitScaleListView(lstScales, True)


        ActionsToolStripMenuItem.Text = txtImportExport
        mnuOpen.Text = txtOpen
        GoToDBToolStripMenuItem.Text = txtGoVisitDataBase
        mnuSave.Text = txtSaveToDisc
        mnuSaveAs.Text = txtSaveToDiscAs
        mnuSubmitToDB.Text = txtSubmitToDataBase

        mnuOptions.Text = txtOptions
        mnuExit.Text = txtExit
        CreateToolStripMenuItem.Text = txtAppModules
        mnuCreateValueCorrespondenceBasis.Text = txtValueCorrespondences
        mnuCreateValueCorrespondence.Text = txtCreateNew
        mnuModifyValueCorrespondence.Text = txtDeleteOrModify
        mnuCreateItem.Text = txtNewItem
        mnuCreateScale.Text = txtNewScale
        mnuCreateScale2.Text = txtMultipleItemInsertion
        HelpToolStripMenuItem.Text = txtHelp
        AboutToolStripMenuItem.Text = txtAbout

        tbCreate.Text = txtNewModule
        tbManage.Text = txtShowAllModules
        tbCreate.BackColor = ColorOfTheBackground
        tbManage.BackColor = ColorOfTheBackground

        FormThatCallForMathematicalFormulas = IdMultipleItems ' first time it is used from Multiple Items

        SetCounters()

        SaveEnviroment() 'at module_App
    End Sub
    Private Sub frmScaleAssistant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All window setup runs once, when the form loads.
        InitializeApplication()
    End Sub


    ''' <summary>Called from InsertCorrespondingFileModules. 
    ''' Keeps the modules in a list according to the general type (Item, Scale, Valuecorrespondence) they belong to</summary>
    ''' <param name="OneLineFromTheFile">One full line which was read from a file</param>
    Private Sub TranslateAndStoreInTheAppropriateFileList(ByVal OneLineFromTheFile As String)
        Dim VariableType As String
        Dim NewLine As List(Of String)
        Dim bReadItemWithoutProblemFromThisLine As Boolean
        Dim NewVarCorr As clsValueCorrespondence
        Dim NewItem As clsItem
        Dim NewScale As clsScale

        NewLine = New List(Of String)
        bReadItemWithoutProblemFromThisLine = True

        ' Only the first 6 characters decide the module type. They are compared with the first 6
        ' characters of element 0 of each header string, and the first matching Case wins, so the
        ' three prefixes must differ within those 6 characters.
        VariableType = Mid(OneLineFromTheFile, 1, 6)
        Select Case VariableType
            Case Mid(ValueCorrespondenceToFileString(0), 1, 6)     'common for all.
                'value correspondence: header line - This is the translated line of a line from file,
                TotalValueCorrespondencesInTheFile += 1
                NewVarCorr = New clsValueCorrespondence
                NewVarCorr.ReadValueCorrespondenceFromFile(OneLineFromTheFile)
                FileVarCorr.Add(NewVarCorr)
            Case Mid(ItemToFileString(0), 1, 6)     'common for all.
                'item: header line - This is the translated line of a line from file, 
                TotalItemsInTheFile += 1
                NewItem = New clsItem
                NewItem.ReadItemFromFile(OneLineFromTheFile)
                FileItems.Add(NewItem)
            Case Mid(ScaleToFileString(0), 1, 6)     'common for all.
                'scale: header line - This is the translated line of a line from file, 
                TotalScalesInTheFile += 1
                NewScale = New clsScale
                NewScale.ReadScaleFromFile(OneLineFromTheFile)
                FileScales.Add(NewScale)
            ' Any line whose prefix matches none of the three headers is only counted, not read.
            Case Else
                LinesWithGeneralProblem += 1
        End Select
    End Sub


    ''' <summary>While reading data and neither item nor scales name existed in
    ''' current modules has different value of correspondence in data file, 
    ''' this task change all the items which are already in Modules but their 
    ''' value correspondence InnerCodeToPut while differ than reading value 
    ''' correspondence InnerCodeToPut</summary>
    ''' <param name="InnerCodeToFind">integer representing value correspondence found in items</param>
    ''' <param name="InnerCodeToPut">integer representing new value correspondence InnerCodeToPut which would replace all old ones</param>
    Private Sub FindAndChangeValueCorrespondenceInnerCodeAtItemsFromFile(ByVal InnerCodeToFind As Integer, ByVal InnerCodeToPut As Integer)
        Dim i As Integer
        Dim ItemValueCorrespondenceInnerCode As Integer

        ' Only FileItems are concerned here. Items already in ActiveItems keep their codes. As for
        ' the scales below, matches are only recorded, against the codes as read from the file,
        ' and PasteNewStuffIntoTheApplication applies them once.
        For i = 0 To FileItems.Count - 1
            ItemValueCorrespondenceInnerCode = FileItems(i).ValueCorrespondence   'returns one of the items'
            If ItemValueCorrespondenceInnerCode = InnerCodeToFind Then    'value correspondence InnerCodeToPut.
                ItemWithAValueCorrespondenceToChange.Add(i)
                NewValueCorrespondenceInnerCodeToPutInstead.Add(InnerCodeToPut)
            End If
        Next

    End Sub

    ''' <summary>During open file, this procedure finds which scales have the items
    ''' that changed their innercode so as to correspond to the item
    ''' in current modules and sets their innercode</summary>
    Private Sub FindAllTheItemsToBeChanged(ByVal InnerCodeToFind As Integer, ByVal InnerCodeToPut As Integer)
        Dim irScale As Integer
        Dim i As Integer
        Dim ItemInnerCode As Integer

        For irScale = 0 To FileScales.Count - 1
            For i = 0 To FileScales(irScale).ItemOrderOfAppearance.Count - 1
                ItemInnerCode = FileScales(irScale).ItemOrderOfAppearance(i)
                If ItemInnerCode = InnerCodeToFind Then 'find all the scales having to be changed.
                    ' Matches are only recorded here, not applied. The three lists are parallel
                    ' and share one index. Deferring avoids chained renumbering: if item code 5
                    ' becomes 7 and item code 7 becomes 9, an entry changed at once from 5 to 7
                    ' would then be changed again to 9.
                    ScaleWithAnItemToChange.Add(irScale)
                    PositionOfTheItemToChangeInThatScale.Add(i)
                    NewItemInnerCodeToPutInstead.Add(InnerCodeToPut)
                End If
            Next
        Next

    End Sub

    ''' <summary>Normalizes indexes between Modules from file and current active modules.
    ''' If there is common licert point heave same level of measuing in both modules
    ''' has same level of measuing in activemodules and gets in file position
    ''' this change is reflected to other items in file. Finally if item already 
    ''' in active modules but learning module has different value of correspondence
    ''' then it reflects change to all items in file</summary>
    Private Sub NormalizeIndexesBetweenTheModulesFromTheFileAndTheActiveModules()
        Dim irVarCorr As Integer                'counter variable related to value correspondences
        Dim PositionInTheActiveList As Integer

        Dim irItem As Integer             'counter variable related to items
        Dim OldValueCorrespondenceInnerCode As Integer      'Stores initial value correspondence InnerCode read from file


        Dim irScale As Integer            'Counter variable related to scales
        Dim OldItemInnerCode As Integer         'Stores initial item InnerCode read from file
        Dim NewItemInnerCode As Integer         'Stores final item   InnerCode read from file after corresponding to current modules

        ClearBuffersUsedWhenFileInsert()

        ' Value correspondences are matched before items because items point to them through
        ' ValueCorrespondence. Items are matched before scales because scales list item inner
        ' codes.
        For irVarCorr = 0 To FileVarCorr.Count - 1   'initialize the ones scale which actively take part in the file items.

            ' When this returns True, PositionInTheActiveList is read right after as a
            ' position in ActiveValueCorrespondences, so this code relies on the call setting it.
            If FileVarCorr(irVarCorr).AlreadyExistInActiveValueCorrespondenceList(PositionInTheActiveList, False) = True Then
                FileVarCorr(irVarCorr).AllReadyInApplication = True
                'Find the item so as to insert it to the list.
                OldValueCorrespondenceInnerCode = FileVarCorr(irVarCorr).InnerCode
                FileVarCorr(irVarCorr).InnerCode = ActiveValueCorrespondences(PositionInTheActiveList).InnerCode ' case a
                FindAndChangeValueCorrespondenceInnerCodeAtItemsFromFile(OldValueCorrespondenceInnerCode, ActiveValueCorrespondences(PositionInTheActiveList).InnerCode) 'case b
            End If
        Next

        For irItem = 0 To FileItems.Count - 1   'initialize the ones scale which actively take part in the file items.
            ' The same index variable is reused here as a position in ActiveItems, again relying
            ' on the call to set it when it returns True.
            If FileItems(irItem).AlreadyExistInActiveItemList(PositionInTheActiveList, False) = True Then
                FileItems(irItem).AllReadyInApplication = True
                'Find all the scales with field FileScales.ItemOrdersOfAppearance(j)=items old InnerCode
                'to set it with the new InnerCode: NewScales(j).ItemsOrdersOfAppearance(k)=active items InnerCode.
                OldItemInnerCode = FileItems(irItem).InnerCode
                NewItemInnerCode = ActiveItems(PositionInTheActiveList).InnerCode
                FileItems(irItem).InnerCode = ActiveItems(PositionInTheActiveList).InnerCode
                FindAllTheItemsToBeChanged(OldItemInnerCode, NewItemInnerCode)
            End If
        Next
        ' A file scale of the same name and description as an active one is marked like the
        ' value correspondences and items above, so it is not added again.
        For irScale = 0 To FileScales.Count - 1
            If FileScales(irScale).AlreadyExistInActiveScaleList(PositionInTheActiveList, False) = True Then
                FileScales(irScale).AllReadyInApplication = True
            End If
        Next
    End Sub


    ''' <summary>Pastes from file into the current application modules as far as it can make the translation</summary>
    Private Sub PasteNewStuffIntoTheApplication()
        Dim irVarCorr As Integer
        Dim irItem As Integer
        Dim irScale As Integer

        Dim OldItemInnerCode As Integer
        Dim NewItemInnerCode As Integer
        Dim OldValueCorrespondenceInnerCode As Integer

        ' Only entries not already in the application get a new inner code. Items that refer to
        ' the old code are updated to match before anything is added to the active lists.
        For irVarCorr = 0 To FileVarCorr.Count - 1           'important in finding the item codes
            If Not FileVarCorr(irVarCorr).AllReadyInApplication Then
                OldValueCorrespondenceInnerCode = FileVarCorr(irVarCorr).InnerCode
                FileVarCorr(irVarCorr).SetInnerCode()
                NewItemInnerCode = FileVarCorr(irVarCorr).InnerCode
                FindAndChangeValueCorrespondenceInnerCodeAtItemsFromFile(OldValueCorrespondenceInnerCode, NewItemInnerCode)
            End If
        Next
        For irItem = 0 To FileItems.Count - 1
            'Changes InnerCode of Items To be pasted.
            ' then i might need the reverse translation
            If Not FileItems(irItem).AllReadyInApplication Then
                OldItemInnerCode = FileItems(irItem).InnerCode
                FileItems(irItem).SetInnerCode()
                NewItemInnerCode = FileItems(irItem).InnerCode
                FindAllTheItemsToBeChanged(OldItemInnerCode, NewItemInnerCode)
            End If
        Next
        ' The changes recorded here and in NormalizeIndexesBetweenTheModulesFromTheFileAndTheActiveModules
        ' are applied only now, once each, so every match was made against the codes as read from the file.
        For irItem = 0 To ItemWithAValueCorrespondenceToChange.Count - 1
            FileItems(ItemWithAValueCorrespondenceToChange(irItem)).ValueCorrespondence = NewValueCorrespondenceInnerCodeToPutInstead(irItem)
        Next
        For irScale = 0 To ScaleWithAnItemToChange.Count - 1  'regarding other scales (not active scales in file) having item to be changed.
            FileScales(ScaleWithAnItemToChange(irScale)).ItemOrderOfAppearance( _
            PositionOfTheItemToChangeInThatScale(irScale)) = NewItemInnerCodeToPutInstead(irScale)
        Next

        ' Entries are added to the active lists only after all renumbering above, so everything
        ' added carries its final codes.
        For irVarCorr = 0 To FileVarCorr.Count - 1           'important in finding the item codes
            If Not FileVarCorr(irVarCorr).AllReadyInApplication Then
                ActiveValueCorrespondences.Add(FileVarCorr(irVarCorr))
            End If
        Next
        For irItem = 0 To FileItems.Count - 1
            If Not FileItems(irItem).AllReadyInApplication Then
                ActiveItems.Add(FileItems(irItem))
            End If
        Next

        ' Scales always get a fresh inner code when added. No other file module refers to a scale
        ' code, so nothing else needs updating.
        For irScale = 0 To FileScales.Count - 1
            If Not FileScales(irScale).AllReadyInApplication Then
                FileScales(irScale).SetInnerCode()
                ActiveScales.Add(FileScales(irScale))
            End If
        Next
        ' The list views and counters are refreshed only once, after all three active lists have
        ' been extended.
        RefreshValueCorrespondenceListView(lstValueCorrespondence)
        RefreshItemsListView(lstItems)
        RefreshScalesListView(lstScales)
        SetCounters()
    End Sub


    ''' <summary>This routine element tests if Reading process took place
    ''' without any problem and if there are any problem it keeps them all
    ''' in a list, then reports the essence of the problem</summary>
    ''' <param name="OpenFileName">Keeps the name of the file that has been read
    ''' so as to be repoted to the user so that he/she should keep an eye
    ''' on it as it could not been read completely</param>
    ''' <remarks>Has not to do with the issue of inner integrity of the file
    ''' at the contemporary or previous versions of the application</remarks>
    Private Sub ReportIntegrityOfOpenFileProcedure(ByVal OpenFileName As String)
        Dim ReportText As String
        Dim SizeIndex As Single
        Dim NumberOfProblems As Integer
        Dim tmpValueCorrespondenceErrorMessage As String
        Dim tmpItemsErrorMessage As String
        Dim tmpScalesErrorMessage As String


        ' The report box is shown only when at least one of the three error lists has entries.
        ' Otherwise a short popup reports success.
        If ValueCorrespondencesErrorReport.Count > 0 Or _
        ItemsErrorReport.Count > 0 Or _
        ScalesErrorReport.Count > 0 Then
            ' The message lists the quoted file name, then every value correspondence problem,
            ' then every item problem, then every scale problem, in that order.
            ReportText = txtFile & """" + OpenFileName + """" + txtDoubleDots + txtProblemReportOfReadFileRoutine
            For Each tmpValueCorrespondenceErrorMessage In ValueCorrespondencesErrorReport
                ReportText += tmpValueCorrespondenceErrorMessage
            Next
            For Each tmpItemsErrorMessage In ItemsErrorReport
                ReportText += tmpItemsErrorMessage
            Next
            For Each tmpScalesErrorMessage In ScalesErrorReport
                ReportText += tmpScalesErrorMessage
            Next
            ReportText += txtNotSureThatModulesAreValid
            NumberOfProblems = ValueCorrespondencesErrorReport.Count + _
            ItemsErrorReport.Count + ScalesErrorReport.Count
            ' The first matching Case wins. For example, 3 problems give 1.3, which makes
            ' MyMessageBox 455 x 260. Seven problems give 1.5, which makes it 525 x 300.
            Select Case NumberOfProblems
                Case Is <= 5
                    SizeIndex = 1.3
                Case Is > 5
                    SizeIndex = 1.5
                Case Is > 10
                    SizeIndex = 2
                Case Is > 20
                    SizeIndex = 3
            End Select
            MyMessageBox(ReportText, txtErrorWhileReadingData, btnOKText, btnAbortText, SizeIndex, 0, 0)
        Else
            MyPopUpMessage(txtReadingDataFinishedOK, Me.Width, Me.Height, True, -1)
        End If
    End Sub
    ''' <summary>finds items whose value correspondences
    ''' can't be associated to a value corrrespondence which exist already      
    ''' items can be : deleted or reset to null value correspondence</summary>
    Private Sub FindItemsWithoutCorrespondingValueCorrespondenceAndClean()
        Dim arrayOfMissingItem As List(Of Integer)
        Dim IdItemInFile As Integer
        Dim bFoundCorrespondingValueCorrespondence As Boolean
        Dim irItem As Integer
        Dim Item As clsItem
        Dim VarCorr As clsValueCorrespondence
        arrayOfMissingItem = New List(Of Integer)
        IdItemInFile = 0
        ' IdItemInFile follows the For Each position, so the recorded numbers are indexes into
        ' FileItems.
        For Each Item In FileItems
            bFoundCorrespondingValueCorrespondence = False
            ' An item that holds the null value correspondence counts as matched and is never
            ' deleted or reset.
            If Item.ValueCorrespondence = NullValueCorrespondenceInnerCode Then
                bFoundCorrespondingValueCorrespondence = True
            Else
                For Each VarCorr In FileVarCorr
                    If Item.ValueCorrespondence = VarCorr.InnerCode Then
                        bFoundCorrespondingValueCorrespondence = True
                    End If
                Next
            End If
            If bFoundCorrespondingValueCorrespondence = False Then
                arrayOfMissingItem.Add(IdItemInFile)
            End If
            IdItemInFile += 1
        Next
        ' Removal runs from the highest index down, so RemoveAt does not shift entries still
        ' waiting to be handled. With missing positions {1, 3}, removing 3 first leaves position 1
        ' valid. Going the other way, the old position 3 would move to 2.
        For irItem = arrayOfMissingItem.Count - 1 To 0 Step -1

            ' The item is recorded in DeletedItems even when it is only reset to the null value
            ' correspondence rather than removed.
            DeletedItems.Add(FileItems(arrayOfMissingItem(irItem))) 'keeps the deleted item, so as to upload the properties they have had

            If InCaseOfNotCorrectReadingThenDelete = True Then
                FileItems.RemoveAt(arrayOfMissingItem(irItem))
            Else
                FileItems(arrayOfMissingItem(irItem)).ValueCorrespondence = NullValueCorrespondenceInnerCode
            End If
        Next
    End Sub

    ''' <summary>finds scales who hasn't items
    ''' that can't break and either delete them or delete their related item</summary>
    Private Sub FindScalesWithoutCorrespondingItemsAndClean()
        Dim arrayOfMissingItem As List(Of Integer)
        Dim Scale As clsScale
        Dim PositionInTheScale As Integer
        Dim ItemInnerCode As Integer
        Dim bFoundCorrespondingItemInTheModulesFromTheFile As Boolean
        Dim irItem As Integer
        Dim Item As clsItem

        For Each Scale In FileScales ' in case that item doesn't exist in current modules 
            ' A new list is started for each scale, so the recorded positions refer only to that
            ' scale's ItemOrderOfAppearance.
            arrayOfMissingItem = New List(Of Integer)
            'in atual file
            PositionInTheScale = 0
            For Each ItemInnerCode In Scale.ItemOrderOfAppearance
                bFoundCorrespondingItemInTheModulesFromTheFile = False
                For Each Item In FileItems
                    If ItemInnerCode = Item.InnerCode Then
                        bFoundCorrespondingItemInTheModulesFromTheFile = True
                    End If
                Next

                If bFoundCorrespondingItemInTheModulesFromTheFile = False Then
                    arrayOfMissingItem.Add(PositionInTheScale)
                End If
                PositionInTheScale += 1
            Next
            ' Same reverse order as for items. When InCaseOfNotCorrectReadingThenDelete is False,
            ' the unmatched codes stay in the scale.
            For irItem = arrayOfMissingItem.Count - 1 To 0 Step -1
                'If unknown Item in current item selection belongs
                ' then it is going to be deleted
                ' on order to avoid other deleted items from other scales to get 
                If InCaseOfNotCorrectReadingThenDelete = True Then
                    Scale.ItemOrderOfAppearance.RemoveAt(arrayOfMissingItem(irItem))
                End If
            Next
            If arrayOfMissingItem.Count > 0 And InCaseOfNotCorrectReadingThenDelete = True Then
                DeletedScales.Add(Scale) 'the first pass has removed them, so the second finds none
            End If
            arrayOfMissingItem.Clear()

            PositionInTheScale = 0
            For Each ItemInnerCode In Scale.ItemOrderOfAppearance
                bFoundCorrespondingItemInTheModulesFromTheFile = False
                For Each Item In FileItems
                    If ItemInnerCode = Item.InnerCode Then
                        bFoundCorrespondingItemInTheModulesFromTheFile = True
                    End If
                Next

                If bFoundCorrespondingItemInTheModulesFromTheFile = False Then
                    arrayOfMissingItem.Add(PositionInTheScale)
                End If
                PositionInTheScale += 1
            Next
            For irItem = arrayOfMissingItem.Count - 1 To 0 Step -1
                'If unknown Item in current item selection belongs
                ' then it is going to be deleted
                ' on order to avoid other deleted items from other scales to get 
                If InCaseOfNotCorrectReadingThenDelete = True Then
                    Scale.ItemOrderOfAppearance.RemoveAt(arrayOfMissingItem(irItem))
                End If
            Next
            If arrayOfMissingItem.Count > 0 And InCaseOfNotCorrectReadingThenDelete = True Then
                DeletedScales.Add(Scale) 'keeps the deleted scale, so as to upload the properties they have had
            End If
        Next
    End Sub

    ''' <summary>Finds if there are modules read from file about which
    ''' file reading hasn't gone perfect.
    ''' there are chances that a value correspondence might
    ''' not has been read completely or like an items has not all the
    ''' value correspondence for this reason this items should be either deleted
    ''' or set its value correspondence to Null value correspondence.
    ''' in case that item has no value correspondence and is going to be deleted 
    ''' he makes scale as "problematic" because it should not contain this item 
    ''' id scale contains items that not present it should deleted as well
    ''' </summary>
    Private Sub ManageModulesWithPartsThatCouldNotReadSuccessfullyFromFile()
        FindItemsWithoutCorrespondingValueCorrespondenceAndClean()
        FindScalesWithoutCorrespondingItemsAndClean()
    End Sub


    ''' <summary>Puts the Message into a global repository which keeps all the MessageText which 
    ''' would be written to the log file in case that user press ... manually</summary>
    ''' <param name="Message">String having MessageText which would be written to the log file</param>
    Private Sub KeepLogFile(ByVal Message As String)
        ' Each message adds two entries to ListOfMessages: the current date and time, then the
        ' text. Both end with CRLF.
        ListOfMessages.Add(Now & vbCrLf)
        ListOfMessages.Add(Message + vbCrLf)
    End Sub

    ''' <summary>Shows a message box with an OK and an Abort button and waits until the user has answered it.</summary>
    ''' <param name="MessageText">String which has messaging mailing text</param>
    ''' <param name="MessageTitle">String that has descriptive text explaining MessageText type</param>
    ''' <param name="MybtnOKText">String that has text concerning the MessageText verification</param>
    ''' <param name="MybtnAbortText">String that has text about which action to be taken if User does not accept the changes the MessageText proposes</param>
    ''' <param name="Size">Single quantity that has the size of MessageText</param>
    ''' <param name="MyLetterSize">Integer which is added to the standard letter size for smaller and larger letters</param>
    ''' <param name="Position">Integer. Modifies the window position of the messagebox page. 0: Default middle position</param>
    ''' <returns>Integer MessageBoxResult, which tells what the user has done</returns>
    Public Function MyMessageBox(ByVal MessageText As String, _
                                ByVal MessageTitle As String, _
                                ByVal MybtnOKText As String, _
                                ByVal MybtnAbortText As String, _
                                Optional ByVal Size As Single = 1.0F, _
                                Optional ByVal MyLetterSize As Integer = 0, _
                                Optional ByVal Position As Integer = 0) _
    As Integer '+1 the font size of the confirmation message box, 0 the standard size, and -1 smaller size
        Dim frmMyMessageboxObj As frmMyMessageBox
        Dim isMessageBoxDone As Boolean
        Dim Tohos1 As Integer
        Dim Umfalos As Integer
        frmMyMessageboxObj = New frmMyMessageBox
        isMessageBoxDone = False
        ' IdPosition is a shared value, so the last call sets the position for the next box shown.
        IdPosition = Position  ' allows the function outside to change the position.
        CloseAll("frmPopUpWindow")
        ' Every message shown this way is also stored in ListOfMessages through KeepLogFile.
        KeepLogFile(MessageText)
        With frmMyMessageboxObj
            .Width = 350 * Size
            .Height = 200 * Size
            .TextBox1.Width = 0.8 * .Width
            .TextBox1.Top = 0.05 * .Height
            .TextBox1.Left = 0.1 * .Width
            .TextBox1.Height = 0.6 * .Height
            Umfalos = .TextBox1.Top + .TextBox1.Height
            Tohos1 = .Height - .TextBox1.Top - .TextBox1.Height
            ' Worked example with Size 1.3: Height is 260, TextBox1 Top is 13 and its Height is
            ' 156, so Tohos1 is 91. The buttons then sit about 48 pixels, plus their own height,
            ' above the bottom edge.
            .btnOK.Top = .Height - .btnOK.Height - 1.05 * Tohos1 / 2
            .btnAbort.Top = .Height - .btnAbort.Height - 1.05 * Tohos1 / 2
            .btnAbort.Left = .TextBox1.Left
            .btnOK.Left = .TextBox1.Left + .TextBox1.Width - .btnOK.Width
            .btnAbort.Text = MybtnAbortText
            .btnOK.Text = MybtnOKText
            .Text = MessageTitle
            .TextBox1.Text = MessageText
            MessageBoxIsDone = False
            .Show()
        End With
        'to fix the font of the messagebox to have the user-defined size
        'further to the minor size (i.e. error messages are presented
        'with a little smaller font)
        frmMyMessageboxObj.Font = New Font(Me.Font.FontFamily _
        , FormLetterSize - 1 + MyLetterSize, FontStyle.Regular)

        ' The flag must be False before the wait starts. Otherwise a True left over from an
        ' earlier box would end the loop at once and return a stale MessageBoxResult.
        MessageBoxIsDone = False
        ' The box is opened with Show, not ShowDialog, so this loop keeps the message pump running
        ' with DoEvents and only ends once MessageBoxIsDone becomes True. The caller is held here
        ' until then, and MessageBoxResult is read only after the loop exits.
        While isMessageBoxDone = False
            Application.DoEvents()
            isMessageBoxDone = MessageBoxIsDone
        End While
        Return MessageBoxResult
    End Function

End Class
