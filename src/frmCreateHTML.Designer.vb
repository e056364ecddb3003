<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateHTML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateHTML))
        Me.btnChangeDirectory = New System.Windows.Forms.Button()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grbOutOptions = New System.Windows.Forms.GroupBox()
        Me.grbEmail = New System.Windows.Forms.GroupBox()
        Me.chkReportTotalScore = New System.Windows.Forms.CheckBox()
        Me.chkReportValueForAllItems = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEmailHost = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEmailPassword2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEmailAddressToReceiveData = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmailPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.chkRememberEmail = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmaiSCHAddress = New System.Windows.Forms.TextBox()
        Me.chkSendEmail = New System.Windows.Forms.CheckBox()
        Me.rbtHTMLWithPHP = New System.Windows.Forms.RadioButton()
        Me.rbtSimpleHTML = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblScaleShortName = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grbOutOptions.SuspendLayout()
        Me.grbEmail.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnChangeDirectory
        '
        Me.btnChangeDirectory.Location = New System.Drawing.Point(361, 42)
        Me.btnChangeDirectory.Name = "btnChangeDirectory"
        Me.btnChangeDirectory.Size = New System.Drawing.Size(75, 23)
        Me.btnChangeDirectory.TabIndex = 6
        Me.btnChangeDirectory.Text = "Αλλαγή"
        Me.btnChangeDirectory.UseVisualStyleBackColor = True
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(130, 44)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(221, 20)
        Me.txtWorkingDirectory.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Κατάλογος εξαγωγής"
        '
        'grbOutOptions
        '
        Me.grbOutOptions.Controls.Add(Me.grbEmail)
        Me.grbOutOptions.Controls.Add(Me.rbtHTMLWithPHP)
        Me.grbOutOptions.Controls.Add(Me.rbtSimpleHTML)
        Me.grbOutOptions.Controls.Add(Me.Label1)
        Me.grbOutOptions.Location = New System.Drawing.Point(12, 75)
        Me.grbOutOptions.Name = "grbOutOptions"
        Me.grbOutOptions.Size = New System.Drawing.Size(473, 438)
        Me.grbOutOptions.TabIndex = 7
        Me.grbOutOptions.TabStop = False
        '
        'grbEmail
        '
        Me.grbEmail.Controls.Add(Me.chkReportTotalScore)
        Me.grbEmail.Controls.Add(Me.chkReportValueForAllItems)
        Me.grbEmail.Controls.Add(Me.Label7)
        Me.grbEmail.Controls.Add(Me.txtEmailHost)
        Me.grbEmail.Controls.Add(Me.Label6)
        Me.grbEmail.Controls.Add(Me.txtEmailPassword2)
        Me.grbEmail.Controls.Add(Me.Label5)
        Me.grbEmail.Controls.Add(Me.txtEmailAddressToReceiveData)
        Me.grbEmail.Controls.Add(Me.Label4)
        Me.grbEmail.Controls.Add(Me.txtEmailPassword)
        Me.grbEmail.Controls.Add(Me.Label3)
        Me.grbEmail.Controls.Add(Me.txtUserName)
        Me.grbEmail.Controls.Add(Me.chkRememberEmail)
        Me.grbEmail.Controls.Add(Me.Label2)
        Me.grbEmail.Controls.Add(Me.txtEmaiSCHAddress)
        Me.grbEmail.Controls.Add(Me.chkSendEmail)
        Me.grbEmail.Location = New System.Drawing.Point(16, 88)
        Me.grbEmail.Name = "grbEmail"
        Me.grbEmail.Size = New System.Drawing.Size(440, 343)
        Me.grbEmail.TabIndex = 3
        Me.grbEmail.TabStop = False
        '
        'chkReportTotalScore
        '
        Me.chkReportTotalScore.AutoSize = True
        Me.chkReportTotalScore.Location = New System.Drawing.Point(18, 19)
        Me.chkReportTotalScore.Name = "chkReportTotalScore"
        Me.chkReportTotalScore.Size = New System.Drawing.Size(195, 17)
        Me.chkReportTotalScore.TabIndex = 15
        Me.chkReportTotalScore.Text = "Εμφάνιση συνολικής βαθμολογίας"
        Me.chkReportTotalScore.UseVisualStyleBackColor = True
        '
        'chkReportValueForAllItems
        '
        Me.chkReportValueForAllItems.AutoSize = True
        Me.chkReportValueForAllItems.Location = New System.Drawing.Point(18, 53)
        Me.chkReportValueForAllItems.Name = "chkReportValueForAllItems"
        Me.chkReportValueForAllItems.Size = New System.Drawing.Size(255, 17)
        Me.chkReportValueForAllItems.TabIndex = 14
        Me.chkReportValueForAllItems.Text = "Εμφάνιση βαθμολογίας για κάθε μία ερώτηση"
        Me.chkReportValueForAllItems.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Διακομιστής αλληλογραφίας"
        '
        'txtEmailHost
        '
        Me.txtEmailHost.Location = New System.Drawing.Point(204, 120)
        Me.txtEmailHost.Name = "txtEmailHost"
        Me.txtEmailHost.Size = New System.Drawing.Size(216, 20)
        Me.txtEmailHost.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 271)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Επανάληψη (password)"
        '
        'txtEmailPassword2
        '
        Me.txtEmailPassword2.Location = New System.Drawing.Point(204, 268)
        Me.txtEmailPassword2.Name = "txtEmailPassword2"
        Me.txtEmailPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEmailPassword2.Size = New System.Drawing.Size(216, 20)
        Me.txtEmailPassword2.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 308)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Διεύθυνση αποστολής"
        '
        'txtEmailAddressToReceiveData
        '
        Me.txtEmailAddressToReceiveData.Location = New System.Drawing.Point(204, 305)
        Me.txtEmailAddressToReceiveData.Name = "txtEmailAddressToReceiveData"
        Me.txtEmailAddressToReceiveData.Size = New System.Drawing.Size(216, 20)
        Me.txtEmailAddressToReceiveData.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 234)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Κωδικός email (password)"
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.Location = New System.Drawing.Point(204, 231)
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEmailPassword.Size = New System.Drawing.Size(216, 20)
        Me.txtEmailPassword.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Όνομα χρήστη (username)"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(204, 194)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(216, 20)
        Me.txtUserName.TabIndex = 4
        '
        'chkRememberEmail
        '
        Me.chkRememberEmail.AutoSize = True
        Me.chkRememberEmail.Location = New System.Drawing.Point(261, 87)
        Me.chkRememberEmail.Name = "chkRememberEmail"
        Me.chkRememberEmail.Size = New System.Drawing.Size(100, 17)
        Me.chkRememberEmail.TabIndex = 3
        Me.chkRememberEmail.Text = "Να το θυμάσαι"
        Me.chkRememberEmail.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Διεύθυνση χρήστη"
        '
        'txtEmaiSCHAddress
        '
        Me.txtEmaiSCHAddress.Location = New System.Drawing.Point(204, 157)
        Me.txtEmaiSCHAddress.Name = "txtEmaiSCHAddress"
        Me.txtEmaiSCHAddress.Size = New System.Drawing.Size(216, 20)
        Me.txtEmaiSCHAddress.TabIndex = 1
        '
        'chkSendEmail
        '
        Me.chkSendEmail.AutoSize = True
        Me.chkSendEmail.Location = New System.Drawing.Point(18, 87)
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(189, 17)
        Me.chkSendEmail.TabIndex = 0
        Me.chkSendEmail.Text = "Ενημέρωσε με στέλνοντας email"
        Me.chkSendEmail.UseVisualStyleBackColor = True
        '
        'rbtHTMLWithPHP
        '
        Me.rbtHTMLWithPHP.AutoSize = True
        Me.rbtHTMLWithPHP.Location = New System.Drawing.Point(118, 67)
        Me.rbtHTMLWithPHP.Name = "rbtHTMLWithPHP"
        Me.rbtHTMLWithPHP.Size = New System.Drawing.Size(284, 17)
        Me.rbtHTMLWithPHP.TabIndex = 2
        Me.rbtHTMLWithPHP.TabStop = True
        Me.rbtHTMLWithPHP.Text = "Με δυνατότητα υποβολής και ελέγχου απαντήσεων"
        Me.rbtHTMLWithPHP.UseVisualStyleBackColor = True
        '
        'rbtSimpleHTML
        '
        Me.rbtSimpleHTML.AutoSize = True
        Me.rbtSimpleHTML.Location = New System.Drawing.Point(118, 30)
        Me.rbtSimpleHTML.Name = "rbtSimpleHTML"
        Me.rbtSimpleHTML.Size = New System.Drawing.Size(172, 17)
        Me.rbtSimpleHTML.TabIndex = 1
        Me.rbtSimpleHTML.TabStop = True
        Me.rbtSimpleHTML.Text = "Απλή παράθεση εκφωνήσεων"
        Me.rbtSimpleHTML.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Είδος Ιστοσελίδας"
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(256, 530)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(229, 23)
        Me.btnContinue.TabIndex = 8
        Me.btnContinue.Text = "Συνέχισε"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(12, 530)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(229, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Άκυρο"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblScaleShortName
        '
        Me.lblScaleShortName.AutoSize = True
        Me.lblScaleShortName.Location = New System.Drawing.Point(127, 18)
        Me.lblScaleShortName.Name = "lblScaleShortName"
        Me.lblScaleShortName.Size = New System.Drawing.Size(39, 13)
        Me.lblScaleShortName.TabIndex = 54
        Me.lblScaleShortName.Text = "Label2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Επιλεγμένη ενότητα"
        '
        'frmCreateHTML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 567)
        Me.Controls.Add(Me.lblScaleShortName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.grbOutOptions)
        Me.Controls.Add(Me.btnChangeDirectory)
        Me.Controls.Add(Me.txtWorkingDirectory)
        Me.Controls.Add(Me.Label8)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCreateHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Μεταφορά σε Ιστοσελίδα"
        Me.grbOutOptions.ResumeLayout(False)
        Me.grbOutOptions.PerformLayout()
        Me.grbEmail.ResumeLayout(False)
        Me.grbEmail.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnChangeDirectory As System.Windows.Forms.Button
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grbOutOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grbEmail As System.Windows.Forms.GroupBox
    Friend WithEvents chkRememberEmail As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmaiSCHAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkSendEmail As System.Windows.Forms.CheckBox
    Friend WithEvents rbtHTMLWithPHP As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSimpleHTML As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddressToReceiveData As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEmailPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEmailHost As System.Windows.Forms.TextBox
    Friend WithEvents chkReportTotalScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkReportValueForAllItems As System.Windows.Forms.CheckBox
    Friend WithEvents lblScaleShortName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
