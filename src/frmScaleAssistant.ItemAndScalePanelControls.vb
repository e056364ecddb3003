Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

#Region "Controls"

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause on these fields receive that control's
    ''' events. Assigning a different control to one of these fields detaches those handlers from
    ''' the old control and attaches them to the new one, so replacing a control at run time keeps
    ''' its handlers.
    ''' </summary>
    Friend WithEvents lstSelectedItemsOrScales As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Both item lists send their Draw events to the shared alternating-colour handlers, and their
    ''' column clicks share m_SortingColumn. PrepareListOfAvailableModules calls Clear, which also
    ''' removes the columns, and then refills this list with every active item.
    ''' </summary>
    Friend WithEvents lstAvailableItemsOrScales As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnNewScaleOrQuestionnaireAbort As System.Windows.Forms.Button
    Friend WithEvents btnNewScaleOrQuestionnaireSubmit As System.Windows.Forms.Button
    Friend WithEvents grbNewScaleOrQuestionnaireLongName As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Its text becomes the scale's Name in GetScaleFromSubmitForm, and clicking it points inserted
    ''' formulas at this field.
    ''' </summary>
    Friend WithEvents txtScaleOrQuestionnaireLongName As System.Windows.Forms.RichTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents grbScaleOrQuestionnaireDescription As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Its text is stored as the scale's Description when the scale form is submitted.
    ''' </summary>
    Friend WithEvents txtScaleOrQuestionnaireDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowCreatePanel shows this panel from the create-item button and again after a value
    ''' correspondence is saved. Each time, InitpnlNewItem rebuilds its contents.
    ''' </summary>
    Friend WithEvents pnlNewItem As System.Windows.Forms.Panel
    Friend WithEvents grbItemPrompt As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' It holds one row per choice of the focused value correspondence: prompt, value and inner
    ''' code. GetItemFromSubmitForm reads the inner code from the third column of row 0, so the list
    ''' must not be empty in multiple-choice mode.
    ''' </summary>
    Friend WithEvents lstSelectedVerticalValCorr As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This is the one field the item submit requires; when it is blank, the submit stops with a
    ''' fill-in message.
    ''' </summary>
    Friend WithEvents txtItemPrompt As System.Windows.Forms.RichTextBox
    Friend WithEvents grbNewItemShortName As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If left blank, the item is named with the exercise label plus the current date and time.
    ''' </summary>
    Friend WithEvents txtNewItemShortName As System.Windows.Forms.RichTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnAbortNewItem As System.Windows.Forms.Button
    Friend WithEvents grbChoices As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' It is visible only in free-answer mode, where it takes the place of lstAvailableValCorr, and
    ''' its text is saved as the item's Solution.
    ''' </summary>
    Friend WithEvents txtSolutionOfTheExercise As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' RadioButtons that share a parent container are mutually exclusive: checking one of these two
    ''' unchecks the other. Moving either into a different container breaks that pairing.
    ''' </summary>
    Friend WithEvents rbtMultipleChoice As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Checking it hides and disables the choice list and clears the picked choices. The
    ''' multiple-choice handler also checks it when no value correspondences exist.
    ''' </summary>
    Friend WithEvents rbtFreeAnswer As System.Windows.Forms.RadioButton
    Friend WithEvents lblFreeAnswer As System.Windows.Forms.Label
    ''' <summary>
    ''' PrepareListOfpnlNewItem calls Clear, which drops these designer columns as well, and
    ''' rebuilds the columns from the largest value correspondence. Column 0 keeps the hidden inner
    ''' code.
    ''' </summary>
    Friend WithEvents lstAvailableValCorr As System.Windows.Forms.ListView
    Friend WithEvents LangValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChoicesValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents SubmitterValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents DateValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents LockedValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents OuterCodeValCorr As System.Windows.Forms.ColumnHeader
    Friend WithEvents InnerCodeValCorr As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Its text is the hint shown above the answer area, and it changes each time the answer mode
    ''' switches.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' If this is checked at submit, the answer mode and the last checked value correspondence
    ''' become the defaults for the next item. If it is unchecked, the remembered code is reset to
    ''' the null code.
    ''' </summary>
    Friend WithEvents chkRememberChoices As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Its caption decides whether a submit adds a new item or replaces the one being modified.
    ''' InitpnlNewItem sets it back to the submit caption.
    ''' </summary>
    Friend WithEvents btnSubmitNewItem As System.Windows.Forms.Button
    Friend WithEvents btnCreateItem As System.Windows.Forms.Button
    Friend WithEvents tbMainControl As System.Windows.Forms.TabControl
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
#End Region

End Class
