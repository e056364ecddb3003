#Region "Imports"


Imports System.ComponentModel

Imports System.Drawing.Printing
#End Region


Partial Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScaleAssistant))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToDBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubmitToDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateValueCorrespondenceBasis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateValueCorrespondence = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModifyValueCorrespondence = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateScale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateScale2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.imgOpen = New System.Windows.Forms.ToolStripButton()
        Me.imgSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imgNewValueCorrespondence = New System.Windows.Forms.ToolStripButton()
        Me.imgModifyValueCorrespondence = New System.Windows.Forms.ToolStripButton()
        Me.imgNewItem = New System.Windows.Forms.ToolStripButton()
        Me.imgNewScale = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.imgUndo = New System.Windows.Forms.ToolStripButton()
        Me.imgRedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.imgMathematicalSymbols = New System.Windows.Forms.ToolStripButton()
        Me.imgGetLibreOfficeOrOpenOffice = New System.Windows.Forms.ToolStripButton()
        Me.cmsForScales = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ΝέοΘέμαToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsForItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΠερίληψηToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StStrfrmScaleAssistant = New System.Windows.Forms.StatusStrip()
        Me.lblInformation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSummary = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmsForValueCorrespondence = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewValueCorrespondenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValueCorrespondenceRelationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyValueCorrespondenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteValueCorrespondenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbManage = New System.Windows.Forms.TabPage()
        Me.pnlShowAll = New System.Windows.Forms.Panel()
        Me.btnRandomCopy = New System.Windows.Forms.Button()
        Me.btnSubmitToHTML = New System.Windows.Forms.Button()
        Me.btnSubmitToCalc = New System.Windows.Forms.Button()
        Me.btnSubmitToWriter = New System.Windows.Forms.Button()
        Me.btnMinimizelstValueCorrespondence = New System.Windows.Forms.Button()
        Me.btnMaximizelstValueCorrespondence = New System.Windows.Forms.Button()
        Me.lblAvailableValueCorrespondence = New System.Windows.Forms.Label()
        Me.lstValueCorrespondence = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lstScales = New System.Windows.Forms.ListView()
        Me.LangScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ShortNameScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FullNameScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TotalItemsScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DescriptionScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SubmitterScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DateScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LockedScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OuterScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InnerScale = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblAvailableScales = New System.Windows.Forms.Label()
        Me.btnMinimizelstScales = New System.Windows.Forms.Button()
        Me.btnMaximizelstScales = New System.Windows.Forms.Button()
        Me.btnShowLessOrAllpnlShowAll = New System.Windows.Forms.Button()
        Me.lblAvailableItems = New System.Windows.Forms.Label()
        Me.lstItems = New System.Windows.Forms.ListView()
        Me.LangItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PromptItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NoOfChoicesItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TypeItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SubmittedbyItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DateItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LockedItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OuterCodeItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InnerCodeItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValCorrInnerCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnMinimizelstItems = New System.Windows.Forms.Button()
        Me.btnMaximizelstItems = New System.Windows.Forms.Button()
        Me.pnlModifyValueCorrespondence = New System.Windows.Forms.Panel()
        Me.btnModifyValCorrShowAllorLess = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnModifyVCDelete = New System.Windows.Forms.Button()
        Me.lstModifyVCItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader55 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader56 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader57 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader58 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader59 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader60 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader61 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader62 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnModifyVCModify = New System.Windows.Forms.Button()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.btnModifyVCAbort = New System.Windows.Forms.Button()
        Me.lstModifyVCValCorr = New System.Windows.Forms.ListView()
        Me.ColumnHeader63 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader64 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader65 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader66 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader67 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader68 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader69 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tbCreate = New System.Windows.Forms.TabPage()
        Me.pnlMultipleItems = New System.Windows.Forms.Panel()
        Me.grbMultipleItemsScaleDescription = New System.Windows.Forms.GroupBox()
        Me.txtMultipleItemScaleDescription = New System.Windows.Forms.RichTextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grbNameOfMultipleItemScale = New System.Windows.Forms.GroupBox()
        Me.txtNameOfMultipleItemsScales = New System.Windows.Forms.RichTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnAbortMultipleItems = New System.Windows.Forms.Button()
        Me.btnSubmitMultipleItems = New System.Windows.Forms.Button()
        Me.dgrMultipleitems = New System.Windows.Forms.DataGridView()
        Me.cmsForDataGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInsertFromSheet = New System.Windows.Forms.Button()
        Me.btnCreateScale = New System.Windows.Forms.Button()
        Me.btnCreateValueCorrespondence = New System.Windows.Forms.Button()
        Me.pnlNewValueCorrespondence = New System.Windows.Forms.Panel()
        Me.grbHowToAppearoHTMLT = New System.Windows.Forms.GroupBox()
        Me.cmbHowToAppearToHTML = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.grbNumeric = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.grbValCorrShortName = New System.Windows.Forms.GroupBox()
        Me.txtValCorrShortName = New System.Windows.Forms.RichTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnSubmitNewValueCorrespondence = New System.Windows.Forms.Button()
        Me.btnAbortNewValueCorrespondence = New System.Windows.Forms.Button()
        Me.grboxOption6 = New System.Windows.Forms.GroupBox()
        Me.txtOption6 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal6 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.grboxOption5 = New System.Windows.Forms.GroupBox()
        Me.txtOption5 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal5 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grboxOption10 = New System.Windows.Forms.GroupBox()
        Me.txtOption10 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal10 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grboxOption9 = New System.Windows.Forms.GroupBox()
        Me.txtOption9 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grboxOption8 = New System.Windows.Forms.GroupBox()
        Me.txtOption8 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grboxOption7 = New System.Windows.Forms.GroupBox()
        Me.txtOption7 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grboxOption4 = New System.Windows.Forms.GroupBox()
        Me.txtOption4 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grboxOption3 = New System.Windows.Forms.GroupBox()
        Me.txtOption3 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grboxOption2 = New System.Windows.Forms.GroupBox()
        Me.txtOption2 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grboxOption1 = New System.Windows.Forms.GroupBox()
        Me.txtOption1 = New System.Windows.Forms.RichTextBox()
        Me.txtCorrVal1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlNewScaleOrQuestionnaire = New System.Windows.Forms.Panel()
        Me.grbListsScaleOrQuestionnaire = New System.Windows.Forms.GroupBox()
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnGoToSelected = New System.Windows.Forms.Button()
        Me.btnReturnBack = New System.Windows.Forms.Button()
        Me.lstSelectedItemsOrScales = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lstAvailableItemsOrScales = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnNewScaleOrQuestionnaireAbort = New System.Windows.Forms.Button()
        Me.btnNewScaleOrQuestionnaireSubmit = New System.Windows.Forms.Button()
        Me.grbNewScaleOrQuestionnaireLongName = New System.Windows.Forms.GroupBox()
        Me.txtScaleOrQuestionnaireLongName = New System.Windows.Forms.RichTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grbScaleOrQuestionnaireDescription = New System.Windows.Forms.GroupBox()
        Me.txtScaleOrQuestionnaireDescription = New System.Windows.Forms.RichTextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.pnlNewItem = New System.Windows.Forms.Panel()
        Me.grbItemPrompt = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lstSelectedVerticalValCorr = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtItemPrompt = New System.Windows.Forms.RichTextBox()
        Me.grbNewItemShortName = New System.Windows.Forms.GroupBox()
        Me.txtNewItemShortName = New System.Windows.Forms.RichTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnAbortNewItem = New System.Windows.Forms.Button()
        Me.grbChoices = New System.Windows.Forms.GroupBox()
        Me.txtSolutionOfTheExercise = New System.Windows.Forms.RichTextBox()
        Me.rbtMultipleChoice = New System.Windows.Forms.RadioButton()
        Me.rbtFreeAnswer = New System.Windows.Forms.RadioButton()
        Me.lblFreeAnswer = New System.Windows.Forms.Label()
        Me.lstAvailableValCorr = New System.Windows.Forms.ListView()
        Me.LangValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChoicesValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SubmitterValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DateValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LockedValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OuterCodeValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InnerCodeValCorr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.chkRememberChoices = New System.Windows.Forms.CheckBox()
        Me.btnSubmitNewItem = New System.Windows.Forms.Button()
        Me.btnCreateItem = New System.Windows.Forms.Button()
        Me.tbMainControl = New System.Windows.Forms.TabControl()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.cmsForScales.SuspendLayout()
        Me.cmsForItems.SuspendLayout()
        Me.StStrfrmScaleAssistant.SuspendLayout()
        Me.cmsForValueCorrespondence.SuspendLayout()
        Me.tbManage.SuspendLayout()
        Me.pnlShowAll.SuspendLayout()
        Me.pnlModifyValueCorrespondence.SuspendLayout()
        Me.tbCreate.SuspendLayout()
        Me.pnlMultipleItems.SuspendLayout()
        Me.grbMultipleItemsScaleDescription.SuspendLayout()
        Me.grbNameOfMultipleItemScale.SuspendLayout()
        CType(Me.dgrMultipleitems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsForDataGrid.SuspendLayout()
        Me.pnlNewValueCorrespondence.SuspendLayout()
        Me.grbHowToAppearoHTMLT.SuspendLayout()
        Me.grbNumeric.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbValCorrShortName.SuspendLayout()
        Me.grboxOption6.SuspendLayout()
        Me.grboxOption5.SuspendLayout()
        Me.grboxOption10.SuspendLayout()
        Me.grboxOption9.SuspendLayout()
        Me.grboxOption8.SuspendLayout()
        Me.grboxOption7.SuspendLayout()
        Me.grboxOption4.SuspendLayout()
        Me.grboxOption3.SuspendLayout()
        Me.grboxOption2.SuspendLayout()
        Me.grboxOption1.SuspendLayout()
        Me.pnlNewScaleOrQuestionnaire.SuspendLayout()
        Me.grbListsScaleOrQuestionnaire.SuspendLayout()
        Me.grbNewScaleOrQuestionnaireLongName.SuspendLayout()
        Me.grbScaleOrQuestionnaireDescription.SuspendLayout()
        Me.pnlNewItem.SuspendLayout()
        Me.grbItemPrompt.SuspendLayout()
        Me.grbNewItemShortName.SuspendLayout()
        Me.grbChoices.SuspendLayout()
        Me.tbMainControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActionsToolStripMenuItem, Me.CreateToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1317, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ActionsToolStripMenuItem
        '
        Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.GoToDBToolStripMenuItem, Me.mnuSave, Me.mnuSaveAs, Me.mnuSubmitToDB, Me.mnuOptions, Me.mnuExit})
        Me.ActionsToolStripMenuItem.Name = "ActionsToolStripMenuItem"
        Me.ActionsToolStripMenuItem.Size = New System.Drawing.Size(112, 20)
        Me.ActionsToolStripMenuItem.Text = "Εισαγωγή/Εξαγωγή"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(225, 22)
        Me.mnuOpen.Text = "Άνοιγμα"
        '
        'GoToDBToolStripMenuItem
        '
        Me.GoToDBToolStripMenuItem.Name = "GoToDBToolStripMenuItem"
        Me.GoToDBToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.GoToDBToolStripMenuItem.Text = "Μετάβαση στη βάση θεμάτων"
        Me.GoToDBToolStripMenuItem.Visible = False
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(225, 22)
        Me.mnuSave.Text = "Αποθήκευση σε αρχείο"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(225, 22)
        Me.mnuSaveAs.Text = "Αποθήκευση ως ..."
        '
        'mnuSubmitToDB
        '
        Me.mnuSubmitToDB.Name = "mnuSubmitToDB"
        Me.mnuSubmitToDB.Size = New System.Drawing.Size(225, 22)
        Me.mnuSubmitToDB.Text = "Υποβολή θεμάτων στη βάση"
        Me.mnuSubmitToDB.Visible = False
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(225, 22)
        Me.mnuOptions.Text = "Επιλογές"
        '
        'mnuExit
        '
        Me.mnuExit.Image = CType(resources.GetObject("mnuExit.Image"), System.Drawing.Image)
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(225, 22)
        Me.mnuExit.Text = "Έξοδος"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateValueCorrespondenceBasis, Me.mnuCreateItem, Me.mnuCreateScale, Me.mnuCreateScale2})
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.CreateToolStripMenuItem.Text = "Στοιχεία Εφαρμογής"
        '
        'mnuCreateValueCorrespondenceBasis
        '
        Me.mnuCreateValueCorrespondenceBasis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateValueCorrespondence, Me.mnuModifyValueCorrespondence})
        Me.mnuCreateValueCorrespondenceBasis.Name = "mnuCreateValueCorrespondenceBasis"
        Me.mnuCreateValueCorrespondenceBasis.Size = New System.Drawing.Size(182, 22)
        Me.mnuCreateValueCorrespondenceBasis.Text = "Πολλαπλές επιλογές"
        '
        'mnuCreateValueCorrespondence
        '
        Me.mnuCreateValueCorrespondence.Image = CType(resources.GetObject("mnuCreateValueCorrespondence.Image"), System.Drawing.Image)
        Me.mnuCreateValueCorrespondence.Name = "mnuCreateValueCorrespondence"
        Me.mnuCreateValueCorrespondence.Size = New System.Drawing.Size(190, 22)
        Me.mnuCreateValueCorrespondence.Text = "Δημιουργία Νέας"
        '
        'mnuModifyValueCorrespondence
        '
        Me.mnuModifyValueCorrespondence.Image = CType(resources.GetObject("mnuModifyValueCorrespondence.Image"), System.Drawing.Image)
        Me.mnuModifyValueCorrespondence.Name = "mnuModifyValueCorrespondence"
        Me.mnuModifyValueCorrespondence.Size = New System.Drawing.Size(190, 22)
        Me.mnuModifyValueCorrespondence.Text = "Διαγραφή / Μεταβολή"
        '
        'mnuCreateItem
        '
        Me.mnuCreateItem.Image = CType(resources.GetObject("mnuCreateItem.Image"), System.Drawing.Image)
        Me.mnuCreateItem.Name = "mnuCreateItem"
        Me.mnuCreateItem.Size = New System.Drawing.Size(182, 22)
        Me.mnuCreateItem.Text = "Νέα Ερώτηση"
        '
        'mnuCreateScale
        '
        Me.mnuCreateScale.Image = CType(resources.GetObject("mnuCreateScale.Image"), System.Drawing.Image)
        Me.mnuCreateScale.Name = "mnuCreateScale"
        Me.mnuCreateScale.Size = New System.Drawing.Size(182, 22)
        Me.mnuCreateScale.Text = "Νέα ενότητα"
        '
        'mnuCreateScale2
        '
        Me.mnuCreateScale2.Name = "mnuCreateScale2"
        Me.mnuCreateScale2.Size = New System.Drawing.Size(182, 22)
        Me.mnuCreateScale2.Text = "Νέα ενότητα2"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.HelpToolStripMenuItem.Text = "Βοήθεια"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AboutToolStripMenuItem.Text = "Σχετικά ..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imgOpen, Me.imgSave, Me.ToolStripSeparator1, Me.imgNewValueCorrespondence, Me.imgModifyValueCorrespondence, Me.imgNewItem, Me.imgNewScale, Me.ToolStripSeparator2, Me.imgUndo, Me.imgRedo, Me.ToolStripSeparator3, Me.imgMathematicalSymbols, Me.imgGetLibreOfficeOrOpenOffice})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1317, 28)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'imgOpen
        '
        Me.imgOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgOpen.Image = CType(resources.GetObject("imgOpen.Image"), System.Drawing.Image)
        Me.imgOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgOpen.Name = "imgOpen"
        Me.imgOpen.Size = New System.Drawing.Size(25, 25)
        Me.imgOpen.Tag = "Άνοιγμα αρχείου δεδομένων"
        Me.imgOpen.Text = "Άνοιγμα αρχείου δεδομένων"
        '
        'imgSave
        '
        Me.imgSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgSave.Image = CType(resources.GetObject("imgSave.Image"), System.Drawing.Image)
        Me.imgSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgSave.Name = "imgSave"
        Me.imgSave.Size = New System.Drawing.Size(25, 25)
        Me.imgSave.Tag = "Αποθήκευση στο δίσκο"
        Me.imgSave.Text = "Αποθήκευση στο δίσκο"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'imgNewValueCorrespondence
        '
        Me.imgNewValueCorrespondence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgNewValueCorrespondence.Image = CType(resources.GetObject("imgNewValueCorrespondence.Image"), System.Drawing.Image)
        Me.imgNewValueCorrespondence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgNewValueCorrespondence.Name = "imgNewValueCorrespondence"
        Me.imgNewValueCorrespondence.Size = New System.Drawing.Size(25, 25)
        Me.imgNewValueCorrespondence.Text = "Νέα Πολλαπλή Επιλογή"
        '
        'imgModifyValueCorrespondence
        '
        Me.imgModifyValueCorrespondence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgModifyValueCorrespondence.Image = CType(resources.GetObject("imgModifyValueCorrespondence.Image"), System.Drawing.Image)
        Me.imgModifyValueCorrespondence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgModifyValueCorrespondence.Name = "imgModifyValueCorrespondence"
        Me.imgModifyValueCorrespondence.Size = New System.Drawing.Size(25, 25)
        Me.imgModifyValueCorrespondence.Text = "Διαγραφή/Μεταβολή Πολλαπλών Επιλογών"
        '
        'imgNewItem
        '
        Me.imgNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgNewItem.Image = CType(resources.GetObject("imgNewItem.Image"), System.Drawing.Image)
        Me.imgNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgNewItem.Name = "imgNewItem"
        Me.imgNewItem.Size = New System.Drawing.Size(25, 25)
        Me.imgNewItem.Text = "Νέα Ερώτηση/Άσκηση"
        '
        'imgNewScale
        '
        Me.imgNewScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgNewScale.Image = CType(resources.GetObject("imgNewScale.Image"), System.Drawing.Image)
        Me.imgNewScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgNewScale.Name = "imgNewScale"
        Me.imgNewScale.Size = New System.Drawing.Size(25, 25)
        Me.imgNewScale.Text = "Νέα ενότητα"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'imgUndo
        '
        Me.imgUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgUndo.Image = CType(resources.GetObject("imgUndo.Image"), System.Drawing.Image)
        Me.imgUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgUndo.Name = "imgUndo"
        Me.imgUndo.Size = New System.Drawing.Size(25, 25)
        Me.imgUndo.Text = "Αναίρεση Ενέργειας"
        '
        'imgRedo
        '
        Me.imgRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgRedo.Image = CType(resources.GetObject("imgRedo.Image"), System.Drawing.Image)
        Me.imgRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgRedo.Name = "imgRedo"
        Me.imgRedo.Size = New System.Drawing.Size(25, 25)
        Me.imgRedo.Text = "Επαναφορά προηγούμενου περιβάλλοντός"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'imgMathematicalSymbols
        '
        Me.imgMathematicalSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgMathematicalSymbols.Image = CType(resources.GetObject("imgMathematicalSymbols.Image"), System.Drawing.Image)
        Me.imgMathematicalSymbols.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgMathematicalSymbols.Name = "imgMathematicalSymbols"
        Me.imgMathematicalSymbols.Size = New System.Drawing.Size(25, 25)
        Me.imgMathematicalSymbols.Text = "Εισαγωγή Μαθηματικών Συμβόλων"
        '
        'imgGetLibreOfficeOrOpenOffice
        '
        Me.imgGetLibreOfficeOrOpenOffice.BackColor = System.Drawing.Color.Linen
        Me.imgGetLibreOfficeOrOpenOffice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.imgGetLibreOfficeOrOpenOffice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgGetLibreOfficeOrOpenOffice.Name = "imgGetLibreOfficeOrOpenOffice"
        Me.imgGetLibreOfficeOrOpenOffice.Size = New System.Drawing.Size(147, 25)
        Me.imgGetLibreOfficeOrOpenOffice.Text = "Κάντε λήψη του LibreOffice!"
        Me.imgGetLibreOfficeOrOpenOffice.ToolTipText = "Το LibreOffice ή το OpenOffice είναι απαραίτητο για να αποκτήσει ο Θεματογράφος π" & _
            "λήρη λειτουργικόυτητα. Πιέστε για μετάβαση στη σελίδα λήψης του LibreOffice!"
        '
        'cmsForScales
        '
        Me.cmsForScales.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ΝέοΘέμαToolStripMenuItem, Me.ModifyToolStripMenuItem1, Me.DeleteToolStripMenuItem1, Me.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem, Me.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem})
        Me.cmsForScales.Name = "cmsForScales"
        Me.cmsForScales.Size = New System.Drawing.Size(243, 114)
        '
        'ΝέοΘέμαToolStripMenuItem
        '
        Me.ΝέοΘέμαToolStripMenuItem.Image = CType(resources.GetObject("ΝέοΘέμαToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ΝέοΘέμαToolStripMenuItem.Name = "ΝέοΘέμαToolStripMenuItem"
        Me.ΝέοΘέμαToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ΝέοΘέμαToolStripMenuItem.Text = "Νέα ενότητα"
        '
        'ModifyToolStripMenuItem1
        '
        Me.ModifyToolStripMenuItem1.Name = "ModifyToolStripMenuItem1"
        Me.ModifyToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.ModifyToolStripMenuItem1.Text = "Μεταβολή"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Image = CType(resources.GetObject("DeleteToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.DeleteToolStripMenuItem1.Text = "Διαγραφή"
        '
        'ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem
        '
        Me.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.Name = "ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem"
        Me.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.Text = "Μεταβολή σε πλέγμα δεδομένων"
        '
        'ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem
        '
        Me.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.Name = "ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem"
        Me.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.Text = "Μεταβολή με χρήση καταλόγων"
        '
        'cmsForItems
        '
        Me.cmsForItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewItemToolStripMenuItem, Me.ΠερίληψηToolStripMenuItem, Me.ModifyToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.cmsForItems.Name = "ContextMenuStrip1"
        Me.cmsForItems.Size = New System.Drawing.Size(150, 92)
        '
        'NewItemToolStripMenuItem
        '
        Me.NewItemToolStripMenuItem.Image = CType(resources.GetObject("NewItemToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewItemToolStripMenuItem.Name = "NewItemToolStripMenuItem"
        Me.NewItemToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.NewItemToolStripMenuItem.Text = "Νέα Ερώτηση"
        '
        'ΠερίληψηToolStripMenuItem
        '
        Me.ΠερίληψηToolStripMenuItem.Name = "ΠερίληψηToolStripMenuItem"
        Me.ΠερίληψηToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ΠερίληψηToolStripMenuItem.Text = "Περίληψη"
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ModifyToolStripMenuItem.Text = "Μεταβολή"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.DeleteToolStripMenuItem.Text = "Διαγραφή"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "141.ico")
        Me.ImageList1.Images.SetKeyName(1, "open.png")
        Me.ImageList1.Images.SetKeyName(2, "Edu mathematics.ico")
        Me.ImageList1.Images.SetKeyName(3, "Folder download.ico")
        Me.ImageList1.Images.SetKeyName(4, "Folder open.ico")
        Me.ImageList1.Images.SetKeyName(5, "Hdd mount.ico")
        Me.ImageList1.Images.SetKeyName(6, "Server.ico")
        Me.ImageList1.Images.SetKeyName(7, "floppy_disk.png")
        '
        'StStrfrmScaleAssistant
        '
        Me.StStrfrmScaleAssistant.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblInformation, Me.lblSummary})
        Me.StStrfrmScaleAssistant.Location = New System.Drawing.Point(0, 724)
        Me.StStrfrmScaleAssistant.Name = "StStrfrmScaleAssistant"
        Me.StStrfrmScaleAssistant.ShowItemToolTips = True
        Me.StStrfrmScaleAssistant.Size = New System.Drawing.Size(1317, 22)
        Me.StStrfrmScaleAssistant.TabIndex = 41
        Me.StStrfrmScaleAssistant.Text = "Click here and you will find useful c"
        '
        'lblInformation
        '
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(1278, 17)
        Me.lblInformation.Spring = True
        Me.lblInformation.Text = "Click here to get some help!"
        '
        'lblSummary
        '
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(24, 17)
        Me.lblSummary.Text = "VC:"
        Me.lblSummary.ToolTipText = "VC:"
        '
        'cmsForValueCorrespondence
        '
        Me.cmsForValueCorrespondence.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewValueCorrespondenceToolStripMenuItem, Me.ValueCorrespondenceRelationsToolStripMenuItem, Me.ModifyValueCorrespondenceToolStripMenuItem, Me.DeleteValueCorrespondenceToolStripMenuItem})
        Me.cmsForValueCorrespondence.Name = "cmsForValueCorrespondence"
        Me.cmsForValueCorrespondence.Size = New System.Drawing.Size(195, 114)
        '
        'NewValueCorrespondenceToolStripMenuItem
        '
        Me.NewValueCorrespondenceToolStripMenuItem.Image = My.Resources.Resources.NewValCorrespondence
        Me.NewValueCorrespondenceToolStripMenuItem.Name = "NewValueCorrespondenceToolStripMenuItem"
        Me.NewValueCorrespondenceToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.NewValueCorrespondenceToolStripMenuItem.Text = "Νέα πολλαπλή επιλογή"
        '
        'ValueCorrespondenceRelationsToolStripMenuItem
        '
        Me.ValueCorrespondenceRelationsToolStripMenuItem.Name = "ValueCorrespondenceRelationsToolStripMenuItem"
        Me.ValueCorrespondenceRelationsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ValueCorrespondenceRelationsToolStripMenuItem.Text = "Συσχετίσεις"
        '
        'ModifyValueCorrespondenceToolStripMenuItem
        '
        Me.ModifyValueCorrespondenceToolStripMenuItem.Name = "ModifyValueCorrespondenceToolStripMenuItem"
        Me.ModifyValueCorrespondenceToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ModifyValueCorrespondenceToolStripMenuItem.Text = "Μεταβολή"
        '
        'DeleteValueCorrespondenceToolStripMenuItem
        '
        Me.DeleteValueCorrespondenceToolStripMenuItem.Name = "DeleteValueCorrespondenceToolStripMenuItem"
        Me.DeleteValueCorrespondenceToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DeleteValueCorrespondenceToolStripMenuItem.Text = "Διαγραφή"
        '
        'tbManage
        '
        Me.tbManage.Controls.Add(Me.pnlShowAll)
        Me.tbManage.Controls.Add(Me.pnlModifyValueCorrespondence)
        Me.tbManage.Location = New System.Drawing.Point(4, 22)
        Me.tbManage.Name = "tbManage"
        Me.tbManage.Padding = New System.Windows.Forms.Padding(3)
        Me.tbManage.Size = New System.Drawing.Size(1213, 679)
        Me.tbManage.TabIndex = 1
        Me.tbManage.Text = "Διαχείριση"
        Me.tbManage.UseVisualStyleBackColor = True
        '
        'pnlShowAll
        '
        Me.pnlShowAll.Controls.Add(Me.btnRandomCopy)
        Me.pnlShowAll.Controls.Add(Me.btnSubmitToHTML)
        Me.pnlShowAll.Controls.Add(Me.btnSubmitToCalc)
        Me.pnlShowAll.Controls.Add(Me.btnSubmitToWriter)
        Me.pnlShowAll.Controls.Add(Me.btnMinimizelstValueCorrespondence)
        Me.pnlShowAll.Controls.Add(Me.btnMaximizelstValueCorrespondence)
        Me.pnlShowAll.Controls.Add(Me.lblAvailableValueCorrespondence)
        Me.pnlShowAll.Controls.Add(Me.lstValueCorrespondence)
        Me.pnlShowAll.Controls.Add(Me.lstScales)
        Me.pnlShowAll.Controls.Add(Me.lblAvailableScales)
        Me.pnlShowAll.Controls.Add(Me.btnMinimizelstScales)
        Me.pnlShowAll.Controls.Add(Me.btnMaximizelstScales)
        Me.pnlShowAll.Controls.Add(Me.btnShowLessOrAllpnlShowAll)
        Me.pnlShowAll.Controls.Add(Me.lblAvailableItems)
        Me.pnlShowAll.Controls.Add(Me.lstItems)
        Me.pnlShowAll.Controls.Add(Me.btnMinimizelstItems)
        Me.pnlShowAll.Controls.Add(Me.btnMaximizelstItems)
        Me.pnlShowAll.Location = New System.Drawing.Point(100, 24)
        Me.pnlShowAll.Name = "pnlShowAll"
        Me.pnlShowAll.Size = New System.Drawing.Size(735, 441)
        Me.pnlShowAll.TabIndex = 57
        '
        'btnRandomCopy
        '
        Me.btnRandomCopy.Location = New System.Drawing.Point(560, 476)
        Me.btnRandomCopy.Name = "btnRandomCopy"
        Me.btnRandomCopy.Size = New System.Drawing.Size(232, 49)
        Me.btnRandomCopy.TabIndex = 62
        Me.btnRandomCopy.Text = "Δημιούργησε ομάδα σε τυχαία σειρά"
        Me.btnRandomCopy.UseVisualStyleBackColor = True
        Me.btnRandomCopy.Visible = False
        '
        'btnSubmitToHTML
        '
        Me.btnSubmitToHTML.Location = New System.Drawing.Point(523, 175)
        Me.btnSubmitToHTML.Name = "btnSubmitToHTML"
        Me.btnSubmitToHTML.Size = New System.Drawing.Size(232, 49)
        Me.btnSubmitToHTML.TabIndex = 61
        Me.btnSubmitToHTML.Text = "Μεταφορά σε ιστοσελίδα"
        Me.btnSubmitToHTML.UseVisualStyleBackColor = True
        '
        'btnSubmitToCalc
        '
        Me.btnSubmitToCalc.Location = New System.Drawing.Point(265, 175)
        Me.btnSubmitToCalc.Name = "btnSubmitToCalc"
        Me.btnSubmitToCalc.Size = New System.Drawing.Size(232, 49)
        Me.btnSubmitToCalc.TabIndex = 60
        Me.btnSubmitToCalc.Text = "Δημιουργία φύλλου υπολογισμού βαθμολογιών"
        Me.btnSubmitToCalc.UseVisualStyleBackColor = True
        '
        'btnSubmitToWriter
        '
        Me.btnSubmitToWriter.Location = New System.Drawing.Point(8, 175)
        Me.btnSubmitToWriter.Name = "btnSubmitToWriter"
        Me.btnSubmitToWriter.Size = New System.Drawing.Size(232, 49)
        Me.btnSubmitToWriter.TabIndex = 59
        Me.btnSubmitToWriter.Text = "Μεταφορά σε έγγραφο κειμένου"
        Me.btnSubmitToWriter.UseVisualStyleBackColor = True
        '
        'btnMinimizelstValueCorrespondence
        '
        Me.btnMinimizelstValueCorrespondence.Image = CType(resources.GetObject("btnMinimizelstValueCorrespondence.Image"), System.Drawing.Image)
        Me.btnMinimizelstValueCorrespondence.Location = New System.Drawing.Point(246, 459)
        Me.btnMinimizelstValueCorrespondence.Name = "btnMinimizelstValueCorrespondence"
        Me.btnMinimizelstValueCorrespondence.Size = New System.Drawing.Size(22, 23)
        Me.btnMinimizelstValueCorrespondence.TabIndex = 51
        Me.btnMinimizelstValueCorrespondence.UseVisualStyleBackColor = True
        '
        'btnMaximizelstValueCorrespondence
        '
        Me.btnMaximizelstValueCorrespondence.Image = CType(resources.GetObject("btnMaximizelstValueCorrespondence.Image"), System.Drawing.Image)
        Me.btnMaximizelstValueCorrespondence.Location = New System.Drawing.Point(274, 459)
        Me.btnMaximizelstValueCorrespondence.Name = "btnMaximizelstValueCorrespondence"
        Me.btnMaximizelstValueCorrespondence.Size = New System.Drawing.Size(25, 23)
        Me.btnMaximizelstValueCorrespondence.TabIndex = 50
        Me.btnMaximizelstValueCorrespondence.UseVisualStyleBackColor = True
        '
        'lblAvailableValueCorrespondence
        '
        Me.lblAvailableValueCorrespondence.AutoSize = True
        Me.lblAvailableValueCorrespondence.Location = New System.Drawing.Point(44, 449)
        Me.lblAvailableValueCorrespondence.Name = "lblAvailableValueCorrespondence"
        Me.lblAvailableValueCorrespondence.Size = New System.Drawing.Size(167, 14)
        Me.lblAvailableValueCorrespondence.TabIndex = 49
        Me.lblAvailableValueCorrespondence.Text = "Διαθέσιμες Πολλαπλές Επιλογές"
        '
        'lstValueCorrespondence
        '
        Me.lstValueCorrespondence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstValueCorrespondence.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader37, Me.ColumnHeader38})
        Me.lstValueCorrespondence.ContextMenuStrip = Me.cmsForValueCorrespondence
        Me.lstValueCorrespondence.Location = New System.Drawing.Point(37, 466)
        Me.lstValueCorrespondence.Name = "lstValueCorrespondence"
        Me.lstValueCorrespondence.Size = New System.Drawing.Size(209, 59)
        Me.lstValueCorrespondence.TabIndex = 48
        Me.lstValueCorrespondence.UseCompatibleStateImageBehavior = False
        Me.lstValueCorrespondence.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Language"
        Me.ColumnHeader15.Width = 77
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "User Prompt"
        Me.ColumnHeader16.Width = 358
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "No Of Choices"
        Me.ColumnHeader17.Width = 93
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Type"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Submitted by..."
        Me.ColumnHeader19.Width = 130
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Date Submitted/Modified"
        Me.ColumnHeader20.Width = 165
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Locked"
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Repository Code"
        Me.ColumnHeader22.Width = 118
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Inner Code"
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Value Corr"
        '
        'lstScales
        '
        Me.lstScales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstScales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LangScale, Me.ShortNameScale, Me.FullNameScale, Me.TotalItemsScale, Me.DescriptionScale, Me.SubmitterScale, Me.DateScale, Me.LockedScale, Me.OuterScale, Me.InnerScale})
        Me.lstScales.ContextMenuStrip = Me.cmsForScales
        Me.lstScales.Location = New System.Drawing.Point(53, 42)
        Me.lstScales.Name = "lstScales"
        Me.lstScales.Size = New System.Drawing.Size(193, 114)
        Me.lstScales.TabIndex = 9
        Me.lstScales.UseCompatibleStateImageBehavior = False
        Me.lstScales.View = System.Windows.Forms.View.Details
        '
        'LangScale
        '
        Me.LangScale.Text = "Language"
        Me.LangScale.Width = 78
        '
        'ShortNameScale
        '
        Me.ShortNameScale.Text = "Short Name"
        Me.ShortNameScale.Width = 142
        '
        'FullNameScale
        '
        Me.FullNameScale.Text = "Full Name"
        Me.FullNameScale.Width = 99
        '
        'TotalItemsScale
        '
        Me.TotalItemsScale.Text = "Total Items"
        Me.TotalItemsScale.Width = 84
        '
        'DescriptionScale
        '
        Me.DescriptionScale.Text = "Description"
        Me.DescriptionScale.Width = 242
        '
        'SubmitterScale
        '
        Me.SubmitterScale.Text = "Submitted by..."
        Me.SubmitterScale.Width = 108
        '
        'DateScale
        '
        Me.DateScale.Text = "Date Submitted/Modified"
        Me.DateScale.Width = 148
        '
        'LockedScale
        '
        Me.LockedScale.Text = "Locked"
        '
        'OuterScale
        '
        Me.OuterScale.Text = "Outer Code"
        '
        'InnerScale
        '
        Me.InnerScale.Text = "Inner Code"
        '
        'lblAvailableScales
        '
        Me.lblAvailableScales.AutoSize = True
        Me.lblAvailableScales.Location = New System.Drawing.Point(80, 17)
        Me.lblAvailableScales.Name = "lblAvailableScales"
        Me.lblAvailableScales.Size = New System.Drawing.Size(115, 14)
        Me.lblAvailableScales.TabIndex = 6
        Me.lblAvailableScales.Text = "Διαθέσιμες Ενότητες"
        '
        'btnMinimizelstScales
        '
        Me.btnMinimizelstScales.Image = CType(resources.GetObject("btnMinimizelstScales.Image"), System.Drawing.Image)
        Me.btnMinimizelstScales.Location = New System.Drawing.Point(252, 42)
        Me.btnMinimizelstScales.Name = "btnMinimizelstScales"
        Me.btnMinimizelstScales.Size = New System.Drawing.Size(22, 23)
        Me.btnMinimizelstScales.TabIndex = 46
        Me.btnMinimizelstScales.UseVisualStyleBackColor = True
        '
        'btnMaximizelstScales
        '
        Me.btnMaximizelstScales.Image = CType(resources.GetObject("btnMaximizelstScales.Image"), System.Drawing.Image)
        Me.btnMaximizelstScales.Location = New System.Drawing.Point(280, 42)
        Me.btnMaximizelstScales.Name = "btnMaximizelstScales"
        Me.btnMaximizelstScales.Size = New System.Drawing.Size(22, 23)
        Me.btnMaximizelstScales.TabIndex = 43
        Me.btnMaximizelstScales.UseVisualStyleBackColor = True
        '
        'btnShowLessOrAllpnlShowAll
        '
        Me.btnShowLessOrAllpnlShowAll.Location = New System.Drawing.Point(3, 33)
        Me.btnShowLessOrAllpnlShowAll.Name = "btnShowLessOrAllpnlShowAll"
        Me.btnShowLessOrAllpnlShowAll.Size = New System.Drawing.Size(47, 30)
        Me.btnShowLessOrAllpnlShowAll.TabIndex = 58
        Me.btnShowLessOrAllpnlShowAll.Text = "λ"
        Me.btnShowLessOrAllpnlShowAll.UseVisualStyleBackColor = True
        '
        'lblAvailableItems
        '
        Me.lblAvailableItems.AutoSize = True
        Me.lblAvailableItems.Location = New System.Drawing.Point(43, 256)
        Me.lblAvailableItems.Name = "lblAvailableItems"
        Me.lblAvailableItems.Size = New System.Drawing.Size(179, 14)
        Me.lblAvailableItems.TabIndex = 5
        Me.lblAvailableItems.Text = "Διαθέσιμες Ερωτήσεις / Ασκήσεις"
        '
        'lstItems
        '
        Me.lstItems.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LangItem, Me.PromptItem, Me.NoOfChoicesItem, Me.TypeItem, Me.SubmittedbyItem, Me.DateItem, Me.LockedItem, Me.OuterCodeItem, Me.InnerCodeItem, Me.ValCorrInnerCode})
        Me.lstItems.ContextMenuStrip = Me.cmsForItems
        Me.lstItems.Location = New System.Drawing.Point(47, 281)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(212, 140)
        Me.lstItems.TabIndex = 4
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'LangItem
        '
        Me.LangItem.Text = "Language"
        Me.LangItem.Width = 77
        '
        'PromptItem
        '
        Me.PromptItem.Text = "User Prompt"
        Me.PromptItem.Width = 358
        '
        'NoOfChoicesItem
        '
        Me.NoOfChoicesItem.Text = "No Of Choices"
        Me.NoOfChoicesItem.Width = 93
        '
        'TypeItem
        '
        Me.TypeItem.Text = "Type"
        '
        'SubmittedbyItem
        '
        Me.SubmittedbyItem.Text = "Submitted by..."
        Me.SubmittedbyItem.Width = 130
        '
        'DateItem
        '
        Me.DateItem.Text = "Date Submitted/Modified"
        Me.DateItem.Width = 165
        '
        'LockedItem
        '
        Me.LockedItem.Text = "Locked"
        '
        'OuterCodeItem
        '
        Me.OuterCodeItem.Text = "Repository Code"
        Me.OuterCodeItem.Width = 118
        '
        'InnerCodeItem
        '
        Me.InnerCodeItem.Text = "Inner Code"
        '
        'ValCorrInnerCode
        '
        Me.ValCorrInnerCode.Text = "Value Corr"
        '
        'btnMinimizelstItems
        '
        Me.btnMinimizelstItems.Image = CType(resources.GetObject("btnMinimizelstItems.Image"), System.Drawing.Image)
        Me.btnMinimizelstItems.Location = New System.Drawing.Point(265, 281)
        Me.btnMinimizelstItems.Name = "btnMinimizelstItems"
        Me.btnMinimizelstItems.Size = New System.Drawing.Size(22, 24)
        Me.btnMinimizelstItems.TabIndex = 45
        Me.btnMinimizelstItems.UseVisualStyleBackColor = True
        '
        'btnMaximizelstItems
        '
        Me.btnMaximizelstItems.Image = CType(resources.GetObject("btnMaximizelstItems.Image"), System.Drawing.Image)
        Me.btnMaximizelstItems.Location = New System.Drawing.Point(293, 280)
        Me.btnMaximizelstItems.Name = "btnMaximizelstItems"
        Me.btnMaximizelstItems.Size = New System.Drawing.Size(25, 24)
        Me.btnMaximizelstItems.TabIndex = 42
        Me.btnMaximizelstItems.UseVisualStyleBackColor = True
        '
        'pnlModifyValueCorrespondence
        '
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.btnModifyValCorrShowAllorLess)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.Label35)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.btnModifyVCDelete)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.lstModifyVCItems)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.btnModifyVCModify)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.lbl1)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.btnModifyVCAbort)
        Me.pnlModifyValueCorrespondence.Controls.Add(Me.lstModifyVCValCorr)
        Me.pnlModifyValueCorrespondence.Location = New System.Drawing.Point(200, 85)
        Me.pnlModifyValueCorrespondence.Name = "pnlModifyValueCorrespondence"
        Me.pnlModifyValueCorrespondence.Size = New System.Drawing.Size(47, 25)
        Me.pnlModifyValueCorrespondence.TabIndex = 59
        '
        'btnModifyValCorrShowAllorLess
        '
        Me.btnModifyValCorrShowAllorLess.Location = New System.Drawing.Point(774, 17)
        Me.btnModifyValCorrShowAllorLess.Name = "btnModifyValCorrShowAllorLess"
        Me.btnModifyValCorrShowAllorLess.Size = New System.Drawing.Size(47, 30)
        Me.btnModifyValCorrShowAllorLess.TabIndex = 60
        Me.btnModifyValCorrShowAllorLess.Text = "λ"
        Me.btnModifyValCorrShowAllorLess.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(128, 289)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(328, 14)
        Me.Label35.TabIndex = 29
        Me.Label35.Text = "Ερωτήσεις που χρησιμοποιούν την επιλεγμένη πολλαπλή επιλογή"
        '
        'btnModifyVCDelete
        '
        Me.btnModifyVCDelete.Location = New System.Drawing.Point(21, 308)
        Me.btnModifyVCDelete.Name = "btnModifyVCDelete"
        Me.btnModifyVCDelete.Size = New System.Drawing.Size(104, 42)
        Me.btnModifyVCDelete.TabIndex = 30
        Me.btnModifyVCDelete.Text = "Διαγρσφή"
        Me.btnModifyVCDelete.UseVisualStyleBackColor = True
        '
        'lstModifyVCItems
        '
        Me.lstModifyVCItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62})
        Me.lstModifyVCItems.Location = New System.Drawing.Point(131, 308)
        Me.lstModifyVCItems.Name = "lstModifyVCItems"
        Me.lstModifyVCItems.Size = New System.Drawing.Size(634, 140)
        Me.lstModifyVCItems.TabIndex = 28
        Me.lstModifyVCItems.UseCompatibleStateImageBehavior = False
        Me.lstModifyVCItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Language"
        Me.ColumnHeader55.Width = 68
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "User Prompt"
        Me.ColumnHeader56.Width = 212
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "No Of Choices"
        Me.ColumnHeader57.Width = 93
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Type"
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "Submitted by..."
        Me.ColumnHeader59.Width = 130
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Date Submitted/Modified"
        Me.ColumnHeader60.Width = 165
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Locked"
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Repository Code"
        Me.ColumnHeader62.Width = 118
        '
        'btnModifyVCModify
        '
        Me.btnModifyVCModify.Location = New System.Drawing.Point(21, 356)
        Me.btnModifyVCModify.Name = "btnModifyVCModify"
        Me.btnModifyVCModify.Size = New System.Drawing.Size(104, 41)
        Me.btnModifyVCModify.TabIndex = 26
        Me.btnModifyVCModify.Text = "Μεταβολή"
        Me.btnModifyVCModify.UseVisualStyleBackColor = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(21, 17)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(529, 14)
        Me.lbl1.TabIndex = 25
        Me.lbl1.Text = "Με διπλό κλικ ή επιλέγοντας ""Μεταβολή"" μπορείτε να μεταβάλετε τα στοιχεία των πολλ" & _
            "απλών επιλογών"
        '
        'btnModifyVCAbort
        '
        Me.btnModifyVCAbort.Location = New System.Drawing.Point(21, 417)
        Me.btnModifyVCAbort.Name = "btnModifyVCAbort"
        Me.btnModifyVCAbort.Size = New System.Drawing.Size(104, 31)
        Me.btnModifyVCAbort.TabIndex = 27
        Me.btnModifyVCAbort.Text = "Άκυρο"
        Me.btnModifyVCAbort.UseVisualStyleBackColor = True
        '
        'lstModifyVCValCorr
        '
        Me.lstModifyVCValCorr.CheckBoxes = True
        Me.lstModifyVCValCorr.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader67, Me.ColumnHeader68, Me.ColumnHeader69})
        Me.lstModifyVCValCorr.FullRowSelect = True
        Me.lstModifyVCValCorr.Location = New System.Drawing.Point(21, 33)
        Me.lstModifyVCValCorr.Name = "lstModifyVCValCorr"
        Me.lstModifyVCValCorr.Size = New System.Drawing.Size(747, 236)
        Me.lstModifyVCValCorr.TabIndex = 24
        Me.lstModifyVCValCorr.UseCompatibleStateImageBehavior = False
        Me.lstModifyVCValCorr.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Language"
        Me.ColumnHeader63.Width = 78
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "Choices"
        Me.ColumnHeader64.Width = 58
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "Submitted by..."
        Me.ColumnHeader65.Width = 92
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.Text = "Date Submitted/Modified"
        Me.ColumnHeader66.Width = 105
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "Locked"
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Outer Code"
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Inner Code"
        '
        'tbCreate
        '
        Me.tbCreate.Controls.Add(Me.pnlMultipleItems)
        Me.tbCreate.Controls.Add(Me.btnInsertFromSheet)
        Me.tbCreate.Controls.Add(Me.btnCreateScale)
        Me.tbCreate.Controls.Add(Me.btnCreateValueCorrespondence)
        Me.tbCreate.Controls.Add(Me.pnlNewValueCorrespondence)
        Me.tbCreate.Controls.Add(Me.pnlNewScaleOrQuestionnaire)
        Me.tbCreate.Controls.Add(Me.pnlNewItem)
        Me.tbCreate.Controls.Add(Me.btnCreateItem)
        Me.tbCreate.Location = New System.Drawing.Point(4, 22)
        Me.tbCreate.Name = "tbCreate"
        Me.tbCreate.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCreate.Size = New System.Drawing.Size(1213, 679)
        Me.tbCreate.TabIndex = 0
        Me.tbCreate.Text = "Δημιουργία"
        Me.tbCreate.UseVisualStyleBackColor = True
        '
        'pnlMultipleItems
        '
        Me.pnlMultipleItems.Controls.Add(Me.grbMultipleItemsScaleDescription)
        Me.pnlMultipleItems.Controls.Add(Me.grbNameOfMultipleItemScale)
        Me.pnlMultipleItems.Controls.Add(Me.btnAbortMultipleItems)
        Me.pnlMultipleItems.Controls.Add(Me.btnSubmitMultipleItems)
        Me.pnlMultipleItems.Controls.Add(Me.dgrMultipleitems)
        Me.pnlMultipleItems.Location = New System.Drawing.Point(95, 178)
        Me.pnlMultipleItems.Name = "pnlMultipleItems"
        Me.pnlMultipleItems.Size = New System.Drawing.Size(851, 453)
        Me.pnlMultipleItems.TabIndex = 55
        '
        'grbMultipleItemsScaleDescription
        '
        Me.grbMultipleItemsScaleDescription.Controls.Add(Me.txtMultipleItemScaleDescription)
        Me.grbMultipleItemsScaleDescription.Controls.Add(Me.TextBox2)
        Me.grbMultipleItemsScaleDescription.Controls.Add(Me.Label26)
        Me.grbMultipleItemsScaleDescription.Location = New System.Drawing.Point(18, 280)
        Me.grbMultipleItemsScaleDescription.Name = "grbMultipleItemsScaleDescription"
        Me.grbMultipleItemsScaleDescription.Size = New System.Drawing.Size(804, 98)
        Me.grbMultipleItemsScaleDescription.TabIndex = 30
        Me.grbMultipleItemsScaleDescription.TabStop = False
        '
        'txtMultipleItemScaleDescription
        '
        Me.txtMultipleItemScaleDescription.Location = New System.Drawing.Point(109, 18)
        Me.txtMultipleItemScaleDescription.Name = "txtMultipleItemScaleDescription"
        Me.txtMultipleItemScaleDescription.Size = New System.Drawing.Size(443, 78)
        Me.txtMultipleItemScaleDescription.TabIndex = 18
        Me.txtMultipleItemScaleDescription.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(648, 35)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(150, 35)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Καταχωρείστε την περιγραφή της ενότητας. "
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 14)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Περιγραφή"
        '
        'grbNameOfMultipleItemScale
        '
        Me.grbNameOfMultipleItemScale.Controls.Add(Me.txtNameOfMultipleItemsScales)
        Me.grbNameOfMultipleItemScale.Controls.Add(Me.Label25)
        Me.grbNameOfMultipleItemScale.Location = New System.Drawing.Point(3, 13)
        Me.grbNameOfMultipleItemScale.Name = "grbNameOfMultipleItemScale"
        Me.grbNameOfMultipleItemScale.Size = New System.Drawing.Size(688, 55)
        Me.grbNameOfMultipleItemScale.TabIndex = 29
        Me.grbNameOfMultipleItemScale.TabStop = False
        '
        'txtNameOfMultipleItemsScales
        '
        Me.txtNameOfMultipleItemsScales.Location = New System.Drawing.Point(132, 13)
        Me.txtNameOfMultipleItemsScales.Name = "txtNameOfMultipleItemsScales"
        Me.txtNameOfMultipleItemsScales.Size = New System.Drawing.Size(504, 24)
        Me.txtNameOfMultipleItemsScales.TabIndex = 7
        Me.txtNameOfMultipleItemsScales.Text = ""
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 14)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Ονομασία ενότητας"
        '
        'btnAbortMultipleItems
        '
        Me.btnAbortMultipleItems.Location = New System.Drawing.Point(62, 407)
        Me.btnAbortMultipleItems.Name = "btnAbortMultipleItems"
        Me.btnAbortMultipleItems.Size = New System.Drawing.Size(270, 41)
        Me.btnAbortMultipleItems.TabIndex = 2
        Me.btnAbortMultipleItems.Text = "Άκυρο"
        Me.btnAbortMultipleItems.UseVisualStyleBackColor = True
        '
        'btnSubmitMultipleItems
        '
        Me.btnSubmitMultipleItems.Location = New System.Drawing.Point(344, 407)
        Me.btnSubmitMultipleItems.Name = "btnSubmitMultipleItems"
        Me.btnSubmitMultipleItems.Size = New System.Drawing.Size(277, 41)
        Me.btnSubmitMultipleItems.TabIndex = 1
        Me.btnSubmitMultipleItems.Text = "Υποβολή"
        Me.btnSubmitMultipleItems.UseVisualStyleBackColor = True
        '
        'dgrMultipleitems
        '
        Me.dgrMultipleitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrMultipleitems.ContextMenuStrip = Me.cmsForDataGrid
        Me.dgrMultipleitems.Location = New System.Drawing.Point(64, 87)
        Me.dgrMultipleitems.Name = "dgrMultipleitems"
        Me.dgrMultipleitems.Size = New System.Drawing.Size(617, 140)
        Me.dgrMultipleitems.TabIndex = 0
        '
        'cmsForDataGrid
        '
        Me.cmsForDataGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuCut, Me.cmnuCopy, Me.cmnuPaste, Me.cmnuDelete})
        Me.cmsForDataGrid.Name = "cmsForDataGrid"
        Me.cmsForDataGrid.Size = New System.Drawing.Size(142, 92)
        '
        'cmnuCut
        '
        Me.cmnuCut.Name = "cmnuCut"
        Me.cmnuCut.Size = New System.Drawing.Size(141, 22)
        Me.cmnuCut.Text = "Αποκοπή"
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.Size = New System.Drawing.Size(141, 22)
        Me.cmnuCopy.Text = "Αντιγραφή"
        '
        'cmnuPaste
        '
        Me.cmnuPaste.Name = "cmnuPaste"
        Me.cmnuPaste.Size = New System.Drawing.Size(141, 22)
        Me.cmnuPaste.Text = "Επικόλληση"
        '
        'cmnuDelete
        '
        Me.cmnuDelete.Name = "cmnuDelete"
        Me.cmnuDelete.Size = New System.Drawing.Size(141, 22)
        Me.cmnuDelete.Text = "Διαγραφή"
        '
        'btnInsertFromSheet
        '
        Me.btnInsertFromSheet.BackColor = System.Drawing.SystemColors.Control
        Me.btnInsertFromSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnInsertFromSheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInsertFromSheet.Image = CType(resources.GetObject("btnInsertFromSheet.Image"), System.Drawing.Image)
        Me.btnInsertFromSheet.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnInsertFromSheet.Location = New System.Drawing.Point(451, 16)
        Me.btnInsertFromSheet.Name = "btnInsertFromSheet"
        Me.btnInsertFromSheet.Size = New System.Drawing.Size(418, 63)
        Me.btnInsertFromSheet.TabIndex = 54
        Me.btnInsertFromSheet.Text = "Μαζική εισαγωγή ερωτήσεων από λογιστικό φύλλο"
        Me.btnInsertFromSheet.UseVisualStyleBackColor = False
        '
        'btnCreateScale
        '
        Me.btnCreateScale.BackColor = System.Drawing.SystemColors.Control
        Me.btnCreateScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnCreateScale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCreateScale.Image = CType(resources.GetObject("btnCreateScale.Image"), System.Drawing.Image)
        Me.btnCreateScale.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCreateScale.Location = New System.Drawing.Point(309, 16)
        Me.btnCreateScale.Name = "btnCreateScale"
        Me.btnCreateScale.Size = New System.Drawing.Size(130, 63)
        Me.btnCreateScale.TabIndex = 38
        Me.btnCreateScale.Text = "Νέα Ενότητα"
        Me.btnCreateScale.UseVisualStyleBackColor = False
        '
        'btnCreateValueCorrespondence
        '
        Me.btnCreateValueCorrespondence.BackColor = System.Drawing.SystemColors.Control
        Me.btnCreateValueCorrespondence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnCreateValueCorrespondence.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCreateValueCorrespondence.Image = CType(resources.GetObject("btnCreateValueCorrespondence.Image"), System.Drawing.Image)
        Me.btnCreateValueCorrespondence.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCreateValueCorrespondence.Location = New System.Drawing.Point(42, 16)
        Me.btnCreateValueCorrespondence.Name = "btnCreateValueCorrespondence"
        Me.btnCreateValueCorrespondence.Size = New System.Drawing.Size(130, 63)
        Me.btnCreateValueCorrespondence.TabIndex = 40
        Me.btnCreateValueCorrespondence.Text = "Νέα Πολλαπλή Επιλογή"
        Me.btnCreateValueCorrespondence.UseVisualStyleBackColor = False
        '
        'pnlNewValueCorrespondence
        '
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grbHowToAppearoHTMLT)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grbNumeric)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grbValCorrShortName)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.btnSubmitNewValueCorrespondence)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.btnAbortNewValueCorrespondence)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption6)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption5)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption10)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption9)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption8)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption7)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption4)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption3)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption2)
        Me.pnlNewValueCorrespondence.Controls.Add(Me.grboxOption1)
        Me.pnlNewValueCorrespondence.Location = New System.Drawing.Point(31, 169)
        Me.pnlNewValueCorrespondence.Name = "pnlNewValueCorrespondence"
        Me.pnlNewValueCorrespondence.Size = New System.Drawing.Size(39, 41)
        Me.pnlNewValueCorrespondence.TabIndex = 51
        '
        'grbHowToAppearoHTMLT
        '
        Me.grbHowToAppearoHTMLT.Controls.Add(Me.cmbHowToAppearToHTML)
        Me.grbHowToAppearoHTMLT.Controls.Add(Me.Label37)
        Me.grbHowToAppearoHTMLT.Location = New System.Drawing.Point(236, 56)
        Me.grbHowToAppearoHTMLT.Name = "grbHowToAppearoHTMLT"
        Me.grbHowToAppearoHTMLT.Size = New System.Drawing.Size(431, 43)
        Me.grbHowToAppearoHTMLT.TabIndex = 63
        Me.grbHowToAppearoHTMLT.TabStop = False
        '
        'cmbHowToAppearToHTML
        '
        Me.cmbHowToAppearToHTML.FormattingEnabled = True
        Me.cmbHowToAppearToHTML.Location = New System.Drawing.Point(200, 17)
        Me.cmbHowToAppearToHTML.Name = "cmbHowToAppearToHTML"
        Me.cmbHowToAppearToHTML.Size = New System.Drawing.Size(225, 22)
        Me.cmbHowToAppearToHTML.TabIndex = 46
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(113, 14)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "Τρόπος τοποθέτησης"
        '
        'grbNumeric
        '
        Me.grbNumeric.Controls.Add(Me.Label1)
        Me.grbNumeric.Controls.Add(Me.NumericUpDown1)
        Me.grbNumeric.Location = New System.Drawing.Point(528, 64)
        Me.grbNumeric.Name = "grbNumeric"
        Me.grbNumeric.Size = New System.Drawing.Size(191, 42)
        Me.grbNumeric.TabIndex = 61
        Me.grbNumeric.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 14)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Πλήθος επιλογών"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(121, 13)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'grbValCorrShortName
        '
        Me.grbValCorrShortName.Controls.Add(Me.txtValCorrShortName)
        Me.grbValCorrShortName.Controls.Add(Me.Label20)
        Me.grbValCorrShortName.Location = New System.Drawing.Point(3, 9)
        Me.grbValCorrShortName.Name = "grbValCorrShortName"
        Me.grbValCorrShortName.Size = New System.Drawing.Size(784, 39)
        Me.grbValCorrShortName.TabIndex = 60
        Me.grbValCorrShortName.TabStop = False
        '
        'txtValCorrShortName
        '
        Me.txtValCorrShortName.Location = New System.Drawing.Point(116, 10)
        Me.txtValCorrShortName.Name = "txtValCorrShortName"
        Me.txtValCorrShortName.Size = New System.Drawing.Size(620, 23)
        Me.txtValCorrShortName.TabIndex = 1
        Me.txtValCorrShortName.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 14)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Σύντομη ονομασία"
        '
        'btnSubmitNewValueCorrespondence
        '
        Me.btnSubmitNewValueCorrespondence.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSubmitNewValueCorrespondence.Location = New System.Drawing.Point(239, 429)
        Me.btnSubmitNewValueCorrespondence.Name = "btnSubmitNewValueCorrespondence"
        Me.btnSubmitNewValueCorrespondence.Size = New System.Drawing.Size(189, 46)
        Me.btnSubmitNewValueCorrespondence.TabIndex = 27
        Me.btnSubmitNewValueCorrespondence.Text = "Υποβολή Πολλαπλής Επιλογής"
        Me.btnSubmitNewValueCorrespondence.UseVisualStyleBackColor = True
        '
        'btnAbortNewValueCorrespondence
        '
        Me.btnAbortNewValueCorrespondence.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbortNewValueCorrespondence.Location = New System.Drawing.Point(17, 431)
        Me.btnAbortNewValueCorrespondence.Name = "btnAbortNewValueCorrespondence"
        Me.btnAbortNewValueCorrespondence.Size = New System.Drawing.Size(189, 30)
        Me.btnAbortNewValueCorrespondence.TabIndex = 24
        Me.btnAbortNewValueCorrespondence.Text = "Άκυρο"
        Me.btnAbortNewValueCorrespondence.UseVisualStyleBackColor = True
        '
        'grboxOption6
        '
        Me.grboxOption6.Controls.Add(Me.txtOption6)
        Me.grboxOption6.Controls.Add(Me.txtCorrVal6)
        Me.grboxOption6.Controls.Add(Me.Label22)
        Me.grboxOption6.Controls.Add(Me.Label23)
        Me.grboxOption6.Location = New System.Drawing.Point(423, 103)
        Me.grboxOption6.Name = "grboxOption6"
        Me.grboxOption6.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption6.TabIndex = 54
        Me.grboxOption6.TabStop = False
        Me.grboxOption6.Text = "6η Επιλογή"
        '
        'txtOption6
        '
        Me.txtOption6.Location = New System.Drawing.Point(62, 18)
        Me.txtOption6.Name = "txtOption6"
        Me.txtOption6.Size = New System.Drawing.Size(162, 36)
        Me.txtOption6.TabIndex = 14
        Me.txtOption6.Text = ""
        '
        'txtCorrVal6
        '
        Me.txtCorrVal6.Location = New System.Drawing.Point(322, 17)
        Me.txtCorrVal6.Name = "txtCorrVal6"
        Me.txtCorrVal6.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal6.TabIndex = 15
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(229, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 14)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Αντίστοιχη τιμή"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 14)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Επιλογή"
        '
        'grboxOption5
        '
        Me.grboxOption5.Controls.Add(Me.txtOption5)
        Me.grboxOption5.Controls.Add(Me.txtCorrVal5)
        Me.grboxOption5.Controls.Add(Me.Label18)
        Me.grboxOption5.Controls.Add(Me.Label19)
        Me.grboxOption5.Location = New System.Drawing.Point(13, 352)
        Me.grboxOption5.Name = "grboxOption5"
        Me.grboxOption5.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption5.TabIndex = 57
        Me.grboxOption5.TabStop = False
        Me.grboxOption5.Text = "5η Επιλογή"
        '
        'txtOption5
        '
        Me.txtOption5.Location = New System.Drawing.Point(59, 16)
        Me.txtOption5.Name = "txtOption5"
        Me.txtOption5.Size = New System.Drawing.Size(162, 36)
        Me.txtOption5.TabIndex = 8
        Me.txtOption5.Text = ""
        '
        'txtCorrVal5
        '
        Me.txtCorrVal5.Location = New System.Drawing.Point(322, 17)
        Me.txtCorrVal5.Name = "txtCorrVal5"
        Me.txtCorrVal5.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal5.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(229, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 14)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Αντίστοιχη τιμή"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 14)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Επιλογή"
        '
        'grboxOption10
        '
        Me.grboxOption10.Controls.Add(Me.txtOption10)
        Me.grboxOption10.Controls.Add(Me.txtCorrVal10)
        Me.grboxOption10.Controls.Add(Me.Label16)
        Me.grboxOption10.Controls.Add(Me.Label17)
        Me.grboxOption10.Location = New System.Drawing.Point(423, 351)
        Me.grboxOption10.Name = "grboxOption10"
        Me.grboxOption10.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption10.TabIndex = 52
        Me.grboxOption10.TabStop = False
        Me.grboxOption10.Text = "10η Επιλογή"
        '
        'txtOption10
        '
        Me.txtOption10.Location = New System.Drawing.Point(62, 16)
        Me.txtOption10.Name = "txtOption10"
        Me.txtOption10.Size = New System.Drawing.Size(162, 36)
        Me.txtOption10.TabIndex = 22
        Me.txtOption10.Text = ""
        '
        'txtCorrVal10
        '
        Me.txtCorrVal10.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal10.Name = "txtCorrVal10"
        Me.txtCorrVal10.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal10.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(229, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 14)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Αντίστοιχη τιμή"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 14)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Επιλογή"
        '
        'grboxOption9
        '
        Me.grboxOption9.Controls.Add(Me.txtOption9)
        Me.grboxOption9.Controls.Add(Me.txtCorrVal9)
        Me.grboxOption9.Controls.Add(Me.Label14)
        Me.grboxOption9.Controls.Add(Me.Label15)
        Me.grboxOption9.Location = New System.Drawing.Point(423, 289)
        Me.grboxOption9.Name = "grboxOption9"
        Me.grboxOption9.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption9.TabIndex = 49
        Me.grboxOption9.TabStop = False
        Me.grboxOption9.Text = "9η Επιλογή"
        '
        'txtOption9
        '
        Me.txtOption9.Location = New System.Drawing.Point(62, 18)
        Me.txtOption9.Name = "txtOption9"
        Me.txtOption9.Size = New System.Drawing.Size(162, 36)
        Me.txtOption9.TabIndex = 20
        Me.txtOption9.Text = ""
        '
        'txtCorrVal9
        '
        Me.txtCorrVal9.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal9.Name = "txtCorrVal9"
        Me.txtCorrVal9.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal9.TabIndex = 21
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(229, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 14)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Αντίστοιχη τιμή"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 14)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Επιλογή"
        '
        'grboxOption8
        '
        Me.grboxOption8.Controls.Add(Me.txtOption8)
        Me.grboxOption8.Controls.Add(Me.txtCorrVal8)
        Me.grboxOption8.Controls.Add(Me.Label12)
        Me.grboxOption8.Controls.Add(Me.Label13)
        Me.grboxOption8.Location = New System.Drawing.Point(423, 227)
        Me.grboxOption8.Name = "grboxOption8"
        Me.grboxOption8.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption8.TabIndex = 50
        Me.grboxOption8.TabStop = False
        Me.grboxOption8.Text = "8η Επιλογή"
        '
        'txtOption8
        '
        Me.txtOption8.Location = New System.Drawing.Point(62, 14)
        Me.txtOption8.Name = "txtOption8"
        Me.txtOption8.Size = New System.Drawing.Size(162, 36)
        Me.txtOption8.TabIndex = 16
        Me.txtOption8.Text = ""
        '
        'txtCorrVal8
        '
        Me.txtCorrVal8.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal8.Name = "txtCorrVal8"
        Me.txtCorrVal8.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal8.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(229, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 14)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Αντίστοιχη τιμή"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 14)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Επιλογή"
        '
        'grboxOption7
        '
        Me.grboxOption7.Controls.Add(Me.txtOption7)
        Me.grboxOption7.Controls.Add(Me.txtCorrVal7)
        Me.grboxOption7.Controls.Add(Me.Label10)
        Me.grboxOption7.Controls.Add(Me.Label11)
        Me.grboxOption7.Location = New System.Drawing.Point(423, 165)
        Me.grboxOption7.Name = "grboxOption7"
        Me.grboxOption7.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption7.TabIndex = 56
        Me.grboxOption7.TabStop = False
        Me.grboxOption7.Text = "7η Επιλογή"
        '
        'txtOption7
        '
        Me.txtOption7.Location = New System.Drawing.Point(62, 14)
        Me.txtOption7.Name = "txtOption7"
        Me.txtOption7.Size = New System.Drawing.Size(162, 36)
        Me.txtOption7.TabIndex = 18
        Me.txtOption7.Text = ""
        '
        'txtCorrVal7
        '
        Me.txtCorrVal7.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal7.Name = "txtCorrVal7"
        Me.txtCorrVal7.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal7.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(229, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 14)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Αντίστοιχη τιμή"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 14)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Επιλογή"
        '
        'grboxOption4
        '
        Me.grboxOption4.Controls.Add(Me.txtOption4)
        Me.grboxOption4.Controls.Add(Me.txtCorrVal4)
        Me.grboxOption4.Controls.Add(Me.Label8)
        Me.grboxOption4.Controls.Add(Me.Label9)
        Me.grboxOption4.Location = New System.Drawing.Point(13, 290)
        Me.grboxOption4.Name = "grboxOption4"
        Me.grboxOption4.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption4.TabIndex = 55
        Me.grboxOption4.TabStop = False
        Me.grboxOption4.Text = "4η Επιλογή"
        '
        'txtOption4
        '
        Me.txtOption4.Location = New System.Drawing.Point(59, 8)
        Me.txtOption4.Name = "txtOption4"
        Me.txtOption4.Size = New System.Drawing.Size(162, 36)
        Me.txtOption4.TabIndex = 8
        Me.txtOption4.Text = ""
        '
        'txtCorrVal4
        '
        Me.txtCorrVal4.Location = New System.Drawing.Point(322, 5)
        Me.txtCorrVal4.Name = "txtCorrVal4"
        Me.txtCorrVal4.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal4.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(229, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 14)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Αντίστοιχη τιμή"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 14)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Επιλογή"
        '
        'grboxOption3
        '
        Me.grboxOption3.Controls.Add(Me.txtOption3)
        Me.grboxOption3.Controls.Add(Me.txtCorrVal3)
        Me.grboxOption3.Controls.Add(Me.Label6)
        Me.grboxOption3.Controls.Add(Me.Label7)
        Me.grboxOption3.Location = New System.Drawing.Point(13, 228)
        Me.grboxOption3.Name = "grboxOption3"
        Me.grboxOption3.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption3.TabIndex = 51
        Me.grboxOption3.TabStop = False
        Me.grboxOption3.Text = "3η Επιλογή"
        '
        'txtOption3
        '
        Me.txtOption3.Location = New System.Drawing.Point(59, 8)
        Me.txtOption3.Name = "txtOption3"
        Me.txtOption3.Size = New System.Drawing.Size(162, 36)
        Me.txtOption3.TabIndex = 6
        Me.txtOption3.Text = ""
        '
        'txtCorrVal3
        '
        Me.txtCorrVal3.Location = New System.Drawing.Point(322, 17)
        Me.txtCorrVal3.Name = "txtCorrVal3"
        Me.txtCorrVal3.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal3.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(225, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Αντίστοιχη τιμή"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 14)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Επιλογή"
        '
        'grboxOption2
        '
        Me.grboxOption2.Controls.Add(Me.txtOption2)
        Me.grboxOption2.Controls.Add(Me.txtCorrVal2)
        Me.grboxOption2.Controls.Add(Me.Label4)
        Me.grboxOption2.Controls.Add(Me.Label5)
        Me.grboxOption2.Location = New System.Drawing.Point(13, 166)
        Me.grboxOption2.Name = "grboxOption2"
        Me.grboxOption2.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption2.TabIndex = 48
        Me.grboxOption2.TabStop = False
        Me.grboxOption2.Text = "2η Επιλογή"
        '
        'txtOption2
        '
        Me.txtOption2.Location = New System.Drawing.Point(56, 16)
        Me.txtOption2.Name = "txtOption2"
        Me.txtOption2.Size = New System.Drawing.Size(162, 36)
        Me.txtOption2.TabIndex = 4
        Me.txtOption2.Text = ""
        '
        'txtCorrVal2
        '
        Me.txtCorrVal2.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal2.Name = "txtCorrVal2"
        Me.txtCorrVal2.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal2.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(229, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Αντίστοιχη τιμή"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Επιλογή"
        '
        'grboxOption1
        '
        Me.grboxOption1.Controls.Add(Me.txtOption1)
        Me.grboxOption1.Controls.Add(Me.txtCorrVal1)
        Me.grboxOption1.Controls.Add(Me.Label3)
        Me.grboxOption1.Controls.Add(Me.Label2)
        Me.grboxOption1.Location = New System.Drawing.Point(13, 104)
        Me.grboxOption1.Name = "grboxOption1"
        Me.grboxOption1.Size = New System.Drawing.Size(406, 56)
        Me.grboxOption1.TabIndex = 47
        Me.grboxOption1.TabStop = False
        Me.grboxOption1.Text = "1η Επιλογή"
        '
        'txtOption1
        '
        Me.txtOption1.Location = New System.Drawing.Point(56, 14)
        Me.txtOption1.Name = "txtOption1"
        Me.txtOption1.Size = New System.Drawing.Size(162, 36)
        Me.txtOption1.TabIndex = 2
        Me.txtOption1.Text = ""
        '
        'txtCorrVal1
        '
        Me.txtCorrVal1.Location = New System.Drawing.Point(322, 24)
        Me.txtCorrVal1.Name = "txtCorrVal1"
        Me.txtCorrVal1.Size = New System.Drawing.Size(52, 20)
        Me.txtCorrVal1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Αντίστοιχη τιμή"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Επιλογή"
        '
        'pnlNewScaleOrQuestionnaire
        '
        Me.pnlNewScaleOrQuestionnaire.Controls.Add(Me.grbListsScaleOrQuestionnaire)
        Me.pnlNewScaleOrQuestionnaire.Controls.Add(Me.btnNewScaleOrQuestionnaireAbort)
        Me.pnlNewScaleOrQuestionnaire.Controls.Add(Me.btnNewScaleOrQuestionnaireSubmit)
        Me.pnlNewScaleOrQuestionnaire.Controls.Add(Me.grbNewScaleOrQuestionnaireLongName)
        Me.pnlNewScaleOrQuestionnaire.Controls.Add(Me.grbScaleOrQuestionnaireDescription)
        Me.pnlNewScaleOrQuestionnaire.Location = New System.Drawing.Point(26, 106)
        Me.pnlNewScaleOrQuestionnaire.Name = "pnlNewScaleOrQuestionnaire"
        Me.pnlNewScaleOrQuestionnaire.Size = New System.Drawing.Size(33, 29)
        Me.pnlNewScaleOrQuestionnaire.TabIndex = 53
        '
        'grbListsScaleOrQuestionnaire
        '
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.btnDown)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.btnUp)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.btnGoToSelected)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.btnReturnBack)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.lstSelectedItemsOrScales)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.TextBox1)
        Me.grbListsScaleOrQuestionnaire.Controls.Add(Me.lstAvailableItemsOrScales)
        Me.grbListsScaleOrQuestionnaire.Location = New System.Drawing.Point(3, 81)
        Me.grbListsScaleOrQuestionnaire.Name = "grbListsScaleOrQuestionnaire"
        Me.grbListsScaleOrQuestionnaire.Size = New System.Drawing.Size(908, 171)
        Me.grbListsScaleOrQuestionnaire.TabIndex = 31
        Me.grbListsScaleOrQuestionnaire.TabStop = False
        '
        'btnShowLessOrAllpnlNewScaleOrQuestionnaire
        '
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.Location = New System.Drawing.Point(147, 141)
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.Name = "btnShowLessOrAllpnlNewScaleOrQuestionnaire"
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.Size = New System.Drawing.Size(47, 30)
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.TabIndex = 60
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.Text = "λ"
        Me.btnShowLessOrAllpnlNewScaleOrQuestionnaire.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(807, 131)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(31, 23)
        Me.btnDown.TabIndex = 26
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(807, 17)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(31, 25)
        Me.btnUp.TabIndex = 25
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnGoToSelected
        '
        Me.btnGoToSelected.Image = CType(resources.GetObject("btnGoToSelected.Image"), System.Drawing.Image)
        Me.btnGoToSelected.Location = New System.Drawing.Point(416, 49)
        Me.btnGoToSelected.Name = "btnGoToSelected"
        Me.btnGoToSelected.Size = New System.Drawing.Size(43, 29)
        Me.btnGoToSelected.TabIndex = 24
        Me.btnGoToSelected.UseVisualStyleBackColor = True
        '
        'btnReturnBack
        '
        Me.btnReturnBack.Image = CType(resources.GetObject("btnReturnBack.Image"), System.Drawing.Image)
        Me.btnReturnBack.Location = New System.Drawing.Point(416, 93)
        Me.btnReturnBack.Name = "btnReturnBack"
        Me.btnReturnBack.Size = New System.Drawing.Size(43, 29)
        Me.btnReturnBack.TabIndex = 23
        Me.btnReturnBack.UseVisualStyleBackColor = True
        '
        'lstSelectedItemsOrScales
        '
        Me.lstSelectedItemsOrScales.AllowDrop = True
        Me.lstSelectedItemsOrScales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36})
        Me.lstSelectedItemsOrScales.Location = New System.Drawing.Point(543, 17)
        Me.lstSelectedItemsOrScales.Name = "lstSelectedItemsOrScales"
        Me.lstSelectedItemsOrScales.Size = New System.Drawing.Size(259, 140)
        Me.lstSelectedItemsOrScales.TabIndex = 17
        Me.lstSelectedItemsOrScales.UseCompatibleStateImageBehavior = False
        Me.lstSelectedItemsOrScales.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Language"
        Me.ColumnHeader3.Width = 68
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "User Prompt"
        Me.ColumnHeader4.Width = 212
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "No Of Choices"
        Me.ColumnHeader6.Width = 93
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Type"
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Submitted by..."
        Me.ColumnHeader33.Width = 130
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Date Submitted/Modified"
        Me.ColumnHeader34.Width = 165
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Locked"
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Repository Code"
        Me.ColumnHeader36.Width = 118
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(7, 52)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(110, 58)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Επιλέξτε τις ερωτήσεις από τις οποίες αποτελείται η ενότητα"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lstAvailableItemsOrScales
        '
        Me.lstAvailableItemsOrScales.AllowDrop = True
        Me.lstAvailableItemsOrScales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lstAvailableItemsOrScales.Location = New System.Drawing.Point(172, 15)
        Me.lstAvailableItemsOrScales.Name = "lstAvailableItemsOrScales"
        Me.lstAvailableItemsOrScales.Size = New System.Drawing.Size(202, 140)
        Me.lstAvailableItemsOrScales.TabIndex = 6
        Me.lstAvailableItemsOrScales.UseCompatibleStateImageBehavior = False
        Me.lstAvailableItemsOrScales.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Language"
        Me.ColumnHeader5.Width = 68
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "User Prompt"
        Me.ColumnHeader8.Width = 212
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "No Of Choices"
        Me.ColumnHeader9.Width = 93
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Type"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Submitted by..."
        Me.ColumnHeader11.Width = 130
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Date Submitted/Modified"
        Me.ColumnHeader12.Width = 165
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Locked"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Repository Code"
        Me.ColumnHeader14.Width = 118
        '
        'btnNewScaleOrQuestionnaireAbort
        '
        Me.btnNewScaleOrQuestionnaireAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNewScaleOrQuestionnaireAbort.Location = New System.Drawing.Point(16, 429)
        Me.btnNewScaleOrQuestionnaireAbort.Name = "btnNewScaleOrQuestionnaireAbort"
        Me.btnNewScaleOrQuestionnaireAbort.Size = New System.Drawing.Size(150, 30)
        Me.btnNewScaleOrQuestionnaireAbort.TabIndex = 30
        Me.btnNewScaleOrQuestionnaireAbort.Text = "Ακύρωση"
        Me.btnNewScaleOrQuestionnaireAbort.UseVisualStyleBackColor = True
        '
        'btnNewScaleOrQuestionnaireSubmit
        '
        Me.btnNewScaleOrQuestionnaireSubmit.Location = New System.Drawing.Point(257, 420)
        Me.btnNewScaleOrQuestionnaireSubmit.Name = "btnNewScaleOrQuestionnaireSubmit"
        Me.btnNewScaleOrQuestionnaireSubmit.Size = New System.Drawing.Size(150, 46)
        Me.btnNewScaleOrQuestionnaireSubmit.TabIndex = 29
        Me.btnNewScaleOrQuestionnaireSubmit.Text = "Υποβολή ενότητας"
        Me.btnNewScaleOrQuestionnaireSubmit.UseVisualStyleBackColor = True
        '
        'grbNewScaleOrQuestionnaireLongName
        '
        Me.grbNewScaleOrQuestionnaireLongName.Controls.Add(Me.txtScaleOrQuestionnaireLongName)
        Me.grbNewScaleOrQuestionnaireLongName.Controls.Add(Me.Label28)
        Me.grbNewScaleOrQuestionnaireLongName.Location = New System.Drawing.Point(25, 16)
        Me.grbNewScaleOrQuestionnaireLongName.Name = "grbNewScaleOrQuestionnaireLongName"
        Me.grbNewScaleOrQuestionnaireLongName.Size = New System.Drawing.Size(909, 55)
        Me.grbNewScaleOrQuestionnaireLongName.TabIndex = 28
        Me.grbNewScaleOrQuestionnaireLongName.TabStop = False
        '
        'txtScaleOrQuestionnaireLongName
        '
        Me.txtScaleOrQuestionnaireLongName.Location = New System.Drawing.Point(132, 13)
        Me.txtScaleOrQuestionnaireLongName.Name = "txtScaleOrQuestionnaireLongName"
        Me.txtScaleOrQuestionnaireLongName.Size = New System.Drawing.Size(504, 24)
        Me.txtScaleOrQuestionnaireLongName.TabIndex = 7
        Me.txtScaleOrQuestionnaireLongName.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(7, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(108, 14)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Ονομασία ενότητας"
        '
        'grbScaleOrQuestionnaireDescription
        '
        Me.grbScaleOrQuestionnaireDescription.Controls.Add(Me.txtScaleOrQuestionnaireDescription)
        Me.grbScaleOrQuestionnaireDescription.Controls.Add(Me.TextBox8)
        Me.grbScaleOrQuestionnaireDescription.Controls.Add(Me.Label30)
        Me.grbScaleOrQuestionnaireDescription.Location = New System.Drawing.Point(16, 260)
        Me.grbScaleOrQuestionnaireDescription.Name = "grbScaleOrQuestionnaireDescription"
        Me.grbScaleOrQuestionnaireDescription.Size = New System.Drawing.Size(804, 98)
        Me.grbScaleOrQuestionnaireDescription.TabIndex = 26
        Me.grbScaleOrQuestionnaireDescription.TabStop = False
        '
        'txtScaleOrQuestionnaireDescription
        '
        Me.txtScaleOrQuestionnaireDescription.Location = New System.Drawing.Point(109, 18)
        Me.txtScaleOrQuestionnaireDescription.Name = "txtScaleOrQuestionnaireDescription"
        Me.txtScaleOrQuestionnaireDescription.Size = New System.Drawing.Size(443, 78)
        Me.txtScaleOrQuestionnaireDescription.TabIndex = 18
        Me.txtScaleOrQuestionnaireDescription.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Location = New System.Drawing.Point(648, 35)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(150, 35)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.TabStop = False
        Me.TextBox8.Text = "Καταχωρείστε την περιγραφή της ενότητας. "
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 14)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Περιγραφή"
        '
        'pnlNewItem
        '
        Me.pnlNewItem.Controls.Add(Me.grbItemPrompt)
        Me.pnlNewItem.Controls.Add(Me.grbNewItemShortName)
        Me.pnlNewItem.Controls.Add(Me.btnAbortNewItem)
        Me.pnlNewItem.Controls.Add(Me.grbChoices)
        Me.pnlNewItem.Controls.Add(Me.btnSubmitNewItem)
        Me.pnlNewItem.Location = New System.Drawing.Point(98, 101)
        Me.pnlNewItem.Name = "pnlNewItem"
        Me.pnlNewItem.Size = New System.Drawing.Size(179, 34)
        Me.pnlNewItem.TabIndex = 52
        '
        'grbItemPrompt
        '
        Me.grbItemPrompt.Controls.Add(Me.Label27)
        Me.grbItemPrompt.Controls.Add(Me.lstSelectedVerticalValCorr)
        Me.grbItemPrompt.Controls.Add(Me.txtItemPrompt)
        Me.grbItemPrompt.Location = New System.Drawing.Point(236, 79)
        Me.grbItemPrompt.Name = "grbItemPrompt"
        Me.grbItemPrompt.Size = New System.Drawing.Size(803, 100)
        Me.grbItemPrompt.TabIndex = 40
        Me.grbItemPrompt.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 14)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Εκφώνηση"
        '
        'lstSelectedVerticalValCorr
        '
        Me.lstSelectedVerticalValCorr.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstSelectedVerticalValCorr.FullRowSelect = True
        Me.lstSelectedVerticalValCorr.Location = New System.Drawing.Point(564, 10)
        Me.lstSelectedVerticalValCorr.Name = "lstSelectedVerticalValCorr"
        Me.lstSelectedVerticalValCorr.Size = New System.Drawing.Size(148, 66)
        Me.lstSelectedVerticalValCorr.TabIndex = 17
        Me.lstSelectedVerticalValCorr.UseCompatibleStateImageBehavior = False
        Me.lstSelectedVerticalValCorr.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Επιλογή"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Τιμή"
        '
        'txtItemPrompt
        '
        Me.txtItemPrompt.Location = New System.Drawing.Point(93, 30)
        Me.txtItemPrompt.Name = "txtItemPrompt"
        Me.txtItemPrompt.Size = New System.Drawing.Size(180, 47)
        Me.txtItemPrompt.TabIndex = 39
        Me.txtItemPrompt.Text = ""
        '
        'grbNewItemShortName
        '
        Me.grbNewItemShortName.Controls.Add(Me.txtNewItemShortName)
        Me.grbNewItemShortName.Controls.Add(Me.Label24)
        Me.grbNewItemShortName.Location = New System.Drawing.Point(244, 17)
        Me.grbNewItemShortName.Name = "grbNewItemShortName"
        Me.grbNewItemShortName.Size = New System.Drawing.Size(459, 39)
        Me.grbNewItemShortName.TabIndex = 38
        Me.grbNewItemShortName.TabStop = False
        '
        'txtNewItemShortName
        '
        Me.txtNewItemShortName.Location = New System.Drawing.Point(116, 12)
        Me.txtNewItemShortName.Name = "txtNewItemShortName"
        Me.txtNewItemShortName.Size = New System.Drawing.Size(100, 19)
        Me.txtNewItemShortName.TabIndex = 6
        Me.txtNewItemShortName.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(101, 14)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Σύντομη ονομασία"
        '
        'btnAbortNewItem
        '
        Me.btnAbortNewItem.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbortNewItem.Location = New System.Drawing.Point(5, 442)
        Me.btnAbortNewItem.Name = "btnAbortNewItem"
        Me.btnAbortNewItem.Size = New System.Drawing.Size(146, 30)
        Me.btnAbortNewItem.TabIndex = 34
        Me.btnAbortNewItem.Text = "Άκυρο"
        Me.btnAbortNewItem.UseVisualStyleBackColor = True
        '
        'grbChoices
        '
        Me.grbChoices.Controls.Add(Me.txtSolutionOfTheExercise)
        Me.grbChoices.Controls.Add(Me.rbtMultipleChoice)
        Me.grbChoices.Controls.Add(Me.rbtFreeAnswer)
        Me.grbChoices.Controls.Add(Me.lblFreeAnswer)
        Me.grbChoices.Controls.Add(Me.lstAvailableValCorr)
        Me.grbChoices.Controls.Add(Me.TextBox3)
        Me.grbChoices.Controls.Add(Me.chkRememberChoices)
        Me.grbChoices.Location = New System.Drawing.Point(13, 202)
        Me.grbChoices.Name = "grbChoices"
        Me.grbChoices.Size = New System.Drawing.Size(796, 184)
        Me.grbChoices.TabIndex = 32
        Me.grbChoices.TabStop = False
        '
        'txtSolutionOfTheExercise
        '
        Me.txtSolutionOfTheExercise.Location = New System.Drawing.Point(110, 51)
        Me.txtSolutionOfTheExercise.Name = "txtSolutionOfTheExercise"
        Me.txtSolutionOfTheExercise.Size = New System.Drawing.Size(453, 96)
        Me.txtSolutionOfTheExercise.TabIndex = 40
        Me.txtSolutionOfTheExercise.Text = ""
        '
        'rbtMultipleChoice
        '
        Me.rbtMultipleChoice.AutoSize = True
        Me.rbtMultipleChoice.Location = New System.Drawing.Point(101, 14)
        Me.rbtMultipleChoice.Name = "rbtMultipleChoice"
        Me.rbtMultipleChoice.Size = New System.Drawing.Size(113, 17)
        Me.rbtMultipleChoice.TabIndex = 19
        Me.rbtMultipleChoice.TabStop = True
        Me.rbtMultipleChoice.Text = "Πολλαπλή επιλογή"
        Me.rbtMultipleChoice.UseVisualStyleBackColor = True
        '
        'rbtFreeAnswer
        '
        Me.rbtFreeAnswer.AutoSize = True
        Me.rbtFreeAnswer.Location = New System.Drawing.Point(228, 13)
        Me.rbtFreeAnswer.Name = "rbtFreeAnswer"
        Me.rbtFreeAnswer.Size = New System.Drawing.Size(74, 17)
        Me.rbtFreeAnswer.TabIndex = 18
        Me.rbtFreeAnswer.TabStop = True
        Me.rbtFreeAnswer.Text = "Ανάπτυξη"
        Me.rbtFreeAnswer.UseVisualStyleBackColor = True
        '
        'lblFreeAnswer
        '
        Me.lblFreeAnswer.AutoSize = True
        Me.lblFreeAnswer.Location = New System.Drawing.Point(6, 15)
        Me.lblFreeAnswer.Name = "lblFreeAnswer"
        Me.lblFreeAnswer.Size = New System.Drawing.Size(89, 14)
        Me.lblFreeAnswer.TabIndex = 17
        Me.lblFreeAnswer.Text = "Είδος απόκρισης"
        '
        'lstAvailableValCorr
        '
        Me.lstAvailableValCorr.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LangValCorr, Me.ChoicesValCorr, Me.SubmitterValCorr, Me.DateValCorr, Me.LockedValCorr, Me.OuterCodeValCorr, Me.InnerCodeValCorr})
        Me.lstAvailableValCorr.FullRowSelect = True
        Me.lstAvailableValCorr.Location = New System.Drawing.Point(114, 52)
        Me.lstAvailableValCorr.Name = "lstAvailableValCorr"
        Me.lstAvailableValCorr.Size = New System.Drawing.Size(477, 119)
        Me.lstAvailableValCorr.TabIndex = 16
        Me.lstAvailableValCorr.UseCompatibleStateImageBehavior = False
        Me.lstAvailableValCorr.View = System.Windows.Forms.View.Details
        '
        'LangValCorr
        '
        Me.LangValCorr.Text = "Language"
        Me.LangValCorr.Width = 78
        '
        'ChoicesValCorr
        '
        Me.ChoicesValCorr.Text = "Choices"
        Me.ChoicesValCorr.Width = 58
        '
        'SubmitterValCorr
        '
        Me.SubmitterValCorr.Text = "Submitted by..."
        Me.SubmitterValCorr.Width = 92
        '
        'DateValCorr
        '
        Me.DateValCorr.Text = "Date Submitted/Modified"
        Me.DateValCorr.Width = 105
        '
        'LockedValCorr
        '
        Me.LockedValCorr.Text = "Locked"
        '
        'OuterCodeValCorr
        '
        Me.OuterCodeValCorr.Text = "Outer Code"
        '
        'InnerCodeValCorr
        '
        Me.InnerCodeValCorr.Text = "Inner Code"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(13, 88)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(93, 33)
        Me.TextBox3.TabIndex = 9
        Me.TextBox3.Text = "Επέλεξε την πολλαπλή επιλογή!"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkRememberChoices
        '
        Me.chkRememberChoices.AutoSize = True
        Me.chkRememberChoices.Location = New System.Drawing.Point(415, 14)
        Me.chkRememberChoices.Name = "chkRememberChoices"
        Me.chkRememberChoices.Size = New System.Drawing.Size(103, 17)
        Me.chkRememberChoices.TabIndex = 5
        Me.chkRememberChoices.Text = "Να το θυμάσαι!"
        Me.chkRememberChoices.UseVisualStyleBackColor = True
        '
        'btnSubmitNewItem
        '
        Me.btnSubmitNewItem.Location = New System.Drawing.Point(281, 415)
        Me.btnSubmitNewItem.Name = "btnSubmitNewItem"
        Me.btnSubmitNewItem.Size = New System.Drawing.Size(146, 46)
        Me.btnSubmitNewItem.TabIndex = 33
        Me.btnSubmitNewItem.Text = "Υποβολή Ερώτησης"
        Me.btnSubmitNewItem.UseVisualStyleBackColor = True
        '
        'btnCreateItem
        '
        Me.btnCreateItem.BackColor = System.Drawing.SystemColors.Control
        Me.btnCreateItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnCreateItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCreateItem.Image = CType(resources.GetObject("btnCreateItem.Image"), System.Drawing.Image)
        Me.btnCreateItem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCreateItem.Location = New System.Drawing.Point(178, 16)
        Me.btnCreateItem.Name = "btnCreateItem"
        Me.btnCreateItem.Size = New System.Drawing.Size(130, 63)
        Me.btnCreateItem.TabIndex = 37
        Me.btnCreateItem.Text = "Νέα Ερώτηση/Άσκηση"
        Me.btnCreateItem.UseVisualStyleBackColor = False
        '
        'tbMainControl
        '
        Me.tbMainControl.Controls.Add(Me.tbCreate)
        Me.tbMainControl.Controls.Add(Me.tbManage)
        Me.tbMainControl.Location = New System.Drawing.Point(34, 68)
        Me.tbMainControl.Name = "tbMainControl"
        Me.tbMainControl.SelectedIndex = 0
        Me.tbMainControl.Size = New System.Drawing.Size(1221, 705)
        Me.tbMainControl.TabIndex = 62
        '
        'frmScaleAssistant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(1317, 746)
        Me.Controls.Add(Me.StStrfrmScaleAssistant)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tbMainControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmScaleAssistant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "filename"
        Me.Text = "Θεματογράφος"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmsForScales.ResumeLayout(False)
        Me.cmsForItems.ResumeLayout(False)
        Me.StStrfrmScaleAssistant.ResumeLayout(False)
        Me.StStrfrmScaleAssistant.PerformLayout()
        Me.cmsForValueCorrespondence.ResumeLayout(False)
        Me.tbManage.ResumeLayout(False)
        Me.pnlShowAll.ResumeLayout(False)
        Me.pnlShowAll.PerformLayout()
        Me.pnlModifyValueCorrespondence.ResumeLayout(False)
        Me.pnlModifyValueCorrespondence.PerformLayout()
        Me.tbCreate.ResumeLayout(False)
        Me.pnlMultipleItems.ResumeLayout(False)
        Me.grbMultipleItemsScaleDescription.ResumeLayout(False)
        Me.grbMultipleItemsScaleDescription.PerformLayout()
        Me.grbNameOfMultipleItemScale.ResumeLayout(False)
        Me.grbNameOfMultipleItemScale.PerformLayout()
        CType(Me.dgrMultipleitems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsForDataGrid.ResumeLayout(False)
        Me.pnlNewValueCorrespondence.ResumeLayout(False)
        Me.grbHowToAppearoHTMLT.ResumeLayout(False)
        Me.grbHowToAppearoHTMLT.PerformLayout()
        Me.grbNumeric.ResumeLayout(False)
        Me.grbNumeric.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbValCorrShortName.ResumeLayout(False)
        Me.grbValCorrShortName.PerformLayout()
        Me.grboxOption6.ResumeLayout(False)
        Me.grboxOption6.PerformLayout()
        Me.grboxOption5.ResumeLayout(False)
        Me.grboxOption5.PerformLayout()
        Me.grboxOption10.ResumeLayout(False)
        Me.grboxOption10.PerformLayout()
        Me.grboxOption9.ResumeLayout(False)
        Me.grboxOption9.PerformLayout()
        Me.grboxOption8.ResumeLayout(False)
        Me.grboxOption8.PerformLayout()
        Me.grboxOption7.ResumeLayout(False)
        Me.grboxOption7.PerformLayout()
        Me.grboxOption4.ResumeLayout(False)
        Me.grboxOption4.PerformLayout()
        Me.grboxOption3.ResumeLayout(False)
        Me.grboxOption3.PerformLayout()
        Me.grboxOption2.ResumeLayout(False)
        Me.grboxOption2.PerformLayout()
        Me.grboxOption1.ResumeLayout(False)
        Me.grboxOption1.PerformLayout()
        Me.pnlNewScaleOrQuestionnaire.ResumeLayout(False)
        Me.grbListsScaleOrQuestionnaire.ResumeLayout(False)
        Me.grbListsScaleOrQuestionnaire.PerformLayout()
        Me.grbNewScaleOrQuestionnaireLongName.ResumeLayout(False)
        Me.grbNewScaleOrQuestionnaireLongName.PerformLayout()
        Me.grbScaleOrQuestionnaireDescription.ResumeLayout(False)
        Me.grbScaleOrQuestionnaireDescription.PerformLayout()
        Me.pnlNewItem.ResumeLayout(False)
        Me.grbItemPrompt.ResumeLayout(False)
        Me.grbItemPrompt.PerformLayout()
        Me.grbNewItemShortName.ResumeLayout(False)
        Me.grbNewItemShortName.PerformLayout()
        Me.grbChoices.ResumeLayout(False)
        Me.grbChoices.PerformLayout()
        Me.tbMainControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
