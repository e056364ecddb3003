<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.tbOptions = New System.Windows.Forms.TabControl()
        Me.tbGeneralChoices = New System.Windows.Forms.TabPage()
        Me.grbNumbersToMultipleChoice = New System.Windows.Forms.GroupBox()
        Me.rbtNothing = New System.Windows.Forms.RadioButton()
        Me.rbtMultChoiceNumberplusDot = New System.Windows.Forms.RadioButton()
        Me.rbtGrLetterPlusDot = New System.Windows.Forms.RadioButton()
        Me.rbtLatinPlusDot = New System.Windows.Forms.RadioButton()
        Me.rbtNumberPlusParenthesis = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtDeleteModules = New System.Windows.Forms.RadioButton()
        Me.rbtReplaceModules = New System.Windows.Forms.RadioButton()
        Me.chkSaveBackupFiles = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnChangeDirectory = New System.Windows.Forms.Button()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkSaveEnviroment = New System.Windows.Forms.CheckBox()
        Me.btnSubmitChanges = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.tbOptions.SuspendLayout()
        Me.tbGeneralChoices.SuspendLayout()
        Me.grbNumbersToMultipleChoice.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbOptions
        '
        Me.tbOptions.Controls.Add(Me.tbGeneralChoices)
        Me.tbOptions.Location = New System.Drawing.Point(0, 0)
        Me.tbOptions.Name = "tbOptions"
        Me.tbOptions.SelectedIndex = 0
        Me.tbOptions.Size = New System.Drawing.Size(587, 263)
        Me.tbOptions.TabIndex = 0
        '
        'tbGeneralChoices
        '
        Me.tbGeneralChoices.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tbGeneralChoices.Controls.Add(Me.grbNumbersToMultipleChoice)
        Me.tbGeneralChoices.Controls.Add(Me.GroupBox1)
        Me.tbGeneralChoices.Controls.Add(Me.chkSaveBackupFiles)
        Me.tbGeneralChoices.Controls.Add(Me.NumericUpDown1)
        Me.tbGeneralChoices.Controls.Add(Me.Label9)
        Me.tbGeneralChoices.Controls.Add(Me.btnChangeDirectory)
        Me.tbGeneralChoices.Controls.Add(Me.txtWorkingDirectory)
        Me.tbGeneralChoices.Controls.Add(Me.Label8)
        Me.tbGeneralChoices.Controls.Add(Me.chkSaveEnviroment)
        Me.tbGeneralChoices.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneralChoices.Name = "tbGeneralChoices"
        Me.tbGeneralChoices.Size = New System.Drawing.Size(579, 237)
        Me.tbGeneralChoices.TabIndex = 3
        Me.tbGeneralChoices.Text = "Γενικές Ρυθμίσεις"
        '
        'grbNumbersToMultipleChoice
        '
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtNothing)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtMultChoiceNumberplusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtGrLetterPlusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtLatinPlusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtNumberPlusParenthesis)
        Me.grbNumbersToMultipleChoice.Location = New System.Drawing.Point(11, 123)
        Me.grbNumbersToMultipleChoice.Name = "grbNumbersToMultipleChoice"
        Me.grbNumbersToMultipleChoice.Size = New System.Drawing.Size(275, 100)
        Me.grbNumbersToMultipleChoice.TabIndex = 34
        Me.grbNumbersToMultipleChoice.TabStop = False
        Me.grbNumbersToMultipleChoice.Text = "Αρίθμηση πολλαπλών επιλογών"
        '
        'rbtNothing
        '
        Me.rbtNothing.AutoSize = True
        Me.rbtNothing.Location = New System.Drawing.Point(6, 30)
        Me.rbtNothing.Name = "rbtNothing"
        Me.rbtNothing.Size = New System.Drawing.Size(54, 17)
        Me.rbtNothing.TabIndex = 5
        Me.rbtNothing.TabStop = True
        Me.rbtNothing.Text = "Καμία"
        Me.rbtNothing.UseVisualStyleBackColor = True
        '
        'rbtMultChoiceNumberplusDot
        '
        Me.rbtMultChoiceNumberplusDot.AutoSize = True
        Me.rbtMultChoiceNumberplusDot.Location = New System.Drawing.Point(89, 30)
        Me.rbtMultChoiceNumberplusDot.Name = "rbtMultChoiceNumberplusDot"
        Me.rbtMultChoiceNumberplusDot.Size = New System.Drawing.Size(83, 17)
        Me.rbtMultChoiceNumberplusDot.TabIndex = 4
        Me.rbtMultChoiceNumberplusDot.TabStop = True
        Me.rbtMultChoiceNumberplusDot.Text = "1., 2., 3. κλπ"
        Me.rbtMultChoiceNumberplusDot.UseVisualStyleBackColor = True
        '
        'rbtGrLetterPlusDot
        '
        Me.rbtGrLetterPlusDot.AutoSize = True
        Me.rbtGrLetterPlusDot.Location = New System.Drawing.Point(178, 62)
        Me.rbtGrLetterPlusDot.Name = "rbtGrLetterPlusDot"
        Me.rbtGrLetterPlusDot.Size = New System.Drawing.Size(84, 17)
        Me.rbtGrLetterPlusDot.TabIndex = 1
        Me.rbtGrLetterPlusDot.TabStop = True
        Me.rbtGrLetterPlusDot.Text = "Α., Β., Γ. κλπ"
        Me.rbtGrLetterPlusDot.UseVisualStyleBackColor = True
        '
        'rbtLatinPlusDot
        '
        Me.rbtLatinPlusDot.AutoSize = True
        Me.rbtLatinPlusDot.Location = New System.Drawing.Point(6, 62)
        Me.rbtLatinPlusDot.Name = "rbtLatinPlusDot"
        Me.rbtLatinPlusDot.Size = New System.Drawing.Size(77, 17)
        Me.rbtLatinPlusDot.TabIndex = 3
        Me.rbtLatinPlusDot.TabStop = True
        Me.rbtLatinPlusDot.Text = "i., ii., iii. κλπ"
        Me.rbtLatinPlusDot.UseVisualStyleBackColor = True
        '
        'rbtNumberPlusParenthesis
        '
        Me.rbtNumberPlusParenthesis.AutoSize = True
        Me.rbtNumberPlusParenthesis.Location = New System.Drawing.Point(89, 62)
        Me.rbtNumberPlusParenthesis.Name = "rbtNumberPlusParenthesis"
        Me.rbtNumberPlusParenthesis.Size = New System.Drawing.Size(83, 17)
        Me.rbtNumberPlusParenthesis.TabIndex = 2
        Me.rbtNumberPlusParenthesis.TabStop = True
        Me.rbtNumberPlusParenthesis.Text = "1), 2), 3) κλπ"
        Me.rbtNumberPlusParenthesis.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtDeleteModules)
        Me.GroupBox1.Controls.Add(Me.rbtReplaceModules)
        Me.GroupBox1.Location = New System.Drawing.Point(292, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(263, 100)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Διαχείριση σφαλμάτων ανάγνωσης από αρχείο"
        '
        'rbtDeleteModules
        '
        Me.rbtDeleteModules.AutoSize = True
        Me.rbtDeleteModules.Location = New System.Drawing.Point(20, 32)
        Me.rbtDeleteModules.Name = "rbtDeleteModules"
        Me.rbtDeleteModules.Size = New System.Drawing.Size(236, 17)
        Me.rbtDeleteModules.TabIndex = 1
        Me.rbtDeleteModules.TabStop = True
        Me.rbtDeleteModules.Text = "Διαγραφή των προβληματικών δεδομένων"
        Me.rbtDeleteModules.UseVisualStyleBackColor = True
        '
        'rbtReplaceModules
        '
        Me.rbtReplaceModules.AutoSize = True
        Me.rbtReplaceModules.Location = New System.Drawing.Point(20, 61)
        Me.rbtReplaceModules.Name = "rbtReplaceModules"
        Me.rbtReplaceModules.Size = New System.Drawing.Size(191, 17)
        Me.rbtReplaceModules.TabIndex = 2
        Me.rbtReplaceModules.TabStop = True
        Me.rbtReplaceModules.Text = "Αντικατάσταση με τυπικές τιμές"
        Me.rbtReplaceModules.UseVisualStyleBackColor = True
        '
        'chkSaveBackupFiles
        '
        Me.chkSaveBackupFiles.AutoSize = True
        Me.chkSaveBackupFiles.Location = New System.Drawing.Point(259, 91)
        Me.chkSaveBackupFiles.Name = "chkSaveBackupFiles"
        Me.chkSaveBackupFiles.Size = New System.Drawing.Size(212, 17)
        Me.chkSaveBackupFiles.TabIndex = 29
        Me.chkSaveBackupFiles.Text = "Αποθήκευση αντιγράφων ασφαλείας"
        Me.chkSaveBackupFiles.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(161, 88)
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown1.TabIndex = 27
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(147, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Μέγεθος μνήμης αναίρεσης"
        '
        'btnChangeDirectory
        '
        Me.btnChangeDirectory.Location = New System.Drawing.Point(396, 51)
        Me.btnChangeDirectory.Name = "btnChangeDirectory"
        Me.btnChangeDirectory.Size = New System.Drawing.Size(75, 23)
        Me.btnChangeDirectory.TabIndex = 3
        Me.btnChangeDirectory.Text = "Αλλαγή"
        Me.btnChangeDirectory.UseVisualStyleBackColor = True
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(135, 54)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(248, 20)
        Me.txtWorkingDirectory.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Κατάλογος εργασίας :"
        '
        'chkSaveEnviroment
        '
        Me.chkSaveEnviroment.AutoSize = True
        Me.chkSaveEnviroment.Location = New System.Drawing.Point(13, 20)
        Me.chkSaveEnviroment.Name = "chkSaveEnviroment"
        Me.chkSaveEnviroment.Size = New System.Drawing.Size(370, 17)
        Me.chkSaveEnviroment.TabIndex = 0
        Me.chkSaveEnviroment.Text = "Αποθήκευση περιβάλλοντος μαζί με την αποθήκευση των δεδομένων"
        Me.chkSaveEnviroment.UseVisualStyleBackColor = True
        '
        'btnSubmitChanges
        '
        Me.btnSubmitChanges.Location = New System.Drawing.Point(296, 269)
        Me.btnSubmitChanges.Name = "btnSubmitChanges"
        Me.btnSubmitChanges.Size = New System.Drawing.Size(287, 29)
        Me.btnSubmitChanges.TabIndex = 22
        Me.btnSubmitChanges.Text = "Υποβολή αλλαγών"
        Me.btnSubmitChanges.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.Location = New System.Drawing.Point(4, 270)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(287, 29)
        Me.btnAbort.TabIndex = 23
        Me.btnAbort.Text = "Άκυρο"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 311)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.tbOptions)
        Me.Controls.Add(Me.btnSubmitChanges)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = false
        Me.Text = "Θεματογράφος : Επιλογές εφαρμογής και περιβάλλοντος"
        Me.TopMost = true
        Me.tbOptions.ResumeLayout(false)
        Me.tbGeneralChoices.ResumeLayout(false)
        Me.tbGeneralChoices.PerformLayout
        Me.grbNumbersToMultipleChoice.ResumeLayout(false)
        Me.grbNumbersToMultipleChoice.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents tbOptions As System.Windows.Forms.TabControl
    Friend WithEvents btnSubmitChanges As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents tbGeneralChoices As System.Windows.Forms.TabPage
    Friend WithEvents chkSaveEnviroment As System.Windows.Forms.CheckBox
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnChangeDirectory As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSaveBackupFiles As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDeleteModules As System.Windows.Forms.RadioButton
    Friend WithEvents rbtReplaceModules As System.Windows.Forms.RadioButton
    Friend WithEvents grbNumbersToMultipleChoice As System.Windows.Forms.GroupBox
    Friend WithEvents rbtNothing As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMultChoiceNumberplusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtGrLetterPlusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLatinPlusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNumberPlusParenthesis As System.Windows.Forms.RadioButton
End Class
