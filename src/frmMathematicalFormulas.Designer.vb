<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMathematicalFormulas
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMathematicalFormulas))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbSymbols = New System.Windows.Forms.TabPage()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.Button106 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button84 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnveca = New System.Windows.Forms.Button()
        Me.btnbara = New System.Windows.Forms.Button()
        Me.btnexpa = New System.Windows.Forms.Button()
        Me.btnnthroot = New System.Windows.Forms.Button()
        Me.btnxovery = New System.Windows.Forms.Button()
        Me.btnsqrtx = New System.Windows.Forms.Button()
        Me.btnnotin = New System.Windows.Forms.Button()
        Me.btnin = New System.Windows.Forms.Button()
        Me.btninfty = New System.Windows.Forms.Button()
        Me.btnemptyset = New System.Windows.Forms.Button()
        Me.btnexists = New System.Windows.Forms.Button()
        Me.btnabsa = New System.Windows.Forms.Button()
        Me.btnsetC = New System.Windows.Forms.Button()
        Me.btnsetR = New System.Windows.Forms.Button()
        Me.btnsetQ = New System.Windows.Forms.Button()
        Me.btnsetZ = New System.Windows.Forms.Button()
        Me.btnsetN = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button95 = New System.Windows.Forms.Button()
        Me.Button94 = New System.Windows.Forms.Button()
        Me.Button93 = New System.Windows.Forms.Button()
        Me.Button86 = New System.Windows.Forms.Button()
        Me.Button85 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnproda = New System.Windows.Forms.Button()
        Me.btniiinta = New System.Windows.Forms.Button()
        Me.btniint = New System.Windows.Forms.Button()
        Me.sumfrom3b = New System.Windows.Forms.Button()
        Me.btnsuma = New System.Windows.Forms.Button()
        Me.btninta = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.Button91 = New System.Windows.Forms.Button()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.Button89 = New System.Windows.Forms.Button()
        Me.Button88 = New System.Windows.Forms.Button()
        Me.Button87 = New System.Windows.Forms.Button()
        Me.Button83 = New System.Windows.Forms.Button()
        Me.Button82 = New System.Windows.Forms.Button()
        Me.Button81 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tbSymbols.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbSymbols)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(658, 384)
        Me.TabControl1.TabIndex = 2
        '
        'tbSymbols
        '
        Me.tbSymbols.Controls.Add(Me.Button102)
        Me.tbSymbols.Controls.Add(Me.Button103)
        Me.tbSymbols.Controls.Add(Me.Button104)
        Me.tbSymbols.Controls.Add(Me.Button105)
        Me.tbSymbols.Controls.Add(Me.Button106)
        Me.tbSymbols.Controls.Add(Me.Button101)
        Me.tbSymbols.Controls.Add(Me.Button100)
        Me.tbSymbols.Controls.Add(Me.Button99)
        Me.tbSymbols.Controls.Add(Me.Button98)
        Me.tbSymbols.Controls.Add(Me.Button97)
        Me.tbSymbols.Controls.Add(Me.Button84)
        Me.tbSymbols.Controls.Add(Me.Button80)
        Me.tbSymbols.Controls.Add(Me.Button79)
        Me.tbSymbols.Controls.Add(Me.Button78)
        Me.tbSymbols.Controls.Add(Me.Button77)
        Me.tbSymbols.Controls.Add(Me.Button76)
        Me.tbSymbols.Controls.Add(Me.Button75)
        Me.tbSymbols.Controls.Add(Me.Button74)
        Me.tbSymbols.Controls.Add(Me.Button70)
        Me.tbSymbols.Controls.Add(Me.Button69)
        Me.tbSymbols.Controls.Add(Me.Button68)
        Me.tbSymbols.Controls.Add(Me.Button67)
        Me.tbSymbols.Controls.Add(Me.Button66)
        Me.tbSymbols.Controls.Add(Me.Button65)
        Me.tbSymbols.Controls.Add(Me.Button61)
        Me.tbSymbols.Controls.Add(Me.Button60)
        Me.tbSymbols.Controls.Add(Me.Button59)
        Me.tbSymbols.Controls.Add(Me.Button58)
        Me.tbSymbols.Controls.Add(Me.Button57)
        Me.tbSymbols.Controls.Add(Me.Button56)
        Me.tbSymbols.Controls.Add(Me.Button53)
        Me.tbSymbols.Controls.Add(Me.Button52)
        Me.tbSymbols.Controls.Add(Me.Button51)
        Me.tbSymbols.Controls.Add(Me.Button50)
        Me.tbSymbols.Controls.Add(Me.Button49)
        Me.tbSymbols.Controls.Add(Me.Button48)
        Me.tbSymbols.Controls.Add(Me.Button47)
        Me.tbSymbols.Controls.Add(Me.Button46)
        Me.tbSymbols.Controls.Add(Me.Button45)
        Me.tbSymbols.Controls.Add(Me.Button44)
        Me.tbSymbols.Controls.Add(Me.Button43)
        Me.tbSymbols.Controls.Add(Me.Button40)
        Me.tbSymbols.Controls.Add(Me.Button39)
        Me.tbSymbols.Controls.Add(Me.Button38)
        Me.tbSymbols.Controls.Add(Me.Button34)
        Me.tbSymbols.Controls.Add(Me.Button33)
        Me.tbSymbols.Controls.Add(Me.Button32)
        Me.tbSymbols.Controls.Add(Me.Button31)
        Me.tbSymbols.Controls.Add(Me.Button30)
        Me.tbSymbols.Controls.Add(Me.Button29)
        Me.tbSymbols.Controls.Add(Me.Button28)
        Me.tbSymbols.Controls.Add(Me.Button27)
        Me.tbSymbols.Controls.Add(Me.Button26)
        Me.tbSymbols.Controls.Add(Me.Button25)
        Me.tbSymbols.Controls.Add(Me.Button24)
        Me.tbSymbols.Controls.Add(Me.Button23)
        Me.tbSymbols.Controls.Add(Me.Button22)
        Me.tbSymbols.Controls.Add(Me.Button21)
        Me.tbSymbols.Controls.Add(Me.Button19)
        Me.tbSymbols.Controls.Add(Me.Button18)
        Me.tbSymbols.Controls.Add(Me.Button17)
        Me.tbSymbols.Controls.Add(Me.Button16)
        Me.tbSymbols.Controls.Add(Me.Button15)
        Me.tbSymbols.Controls.Add(Me.Button14)
        Me.tbSymbols.Controls.Add(Me.Button13)
        Me.tbSymbols.Controls.Add(Me.Button12)
        Me.tbSymbols.Controls.Add(Me.Button11)
        Me.tbSymbols.Controls.Add(Me.Button10)
        Me.tbSymbols.Controls.Add(Me.Button9)
        Me.tbSymbols.Controls.Add(Me.Button8)
        Me.tbSymbols.Controls.Add(Me.Button7)
        Me.tbSymbols.Controls.Add(Me.Button6)
        Me.tbSymbols.Controls.Add(Me.Button5)
        Me.tbSymbols.Controls.Add(Me.Button4)
        Me.tbSymbols.Controls.Add(Me.btnveca)
        Me.tbSymbols.Controls.Add(Me.btnbara)
        Me.tbSymbols.Controls.Add(Me.btnexpa)
        Me.tbSymbols.Controls.Add(Me.btnnthroot)
        Me.tbSymbols.Controls.Add(Me.btnxovery)
        Me.tbSymbols.Controls.Add(Me.btnsqrtx)
        Me.tbSymbols.Controls.Add(Me.btnnotin)
        Me.tbSymbols.Controls.Add(Me.btnin)
        Me.tbSymbols.Controls.Add(Me.btninfty)
        Me.tbSymbols.Controls.Add(Me.btnemptyset)
        Me.tbSymbols.Controls.Add(Me.btnexists)
        Me.tbSymbols.Controls.Add(Me.btnabsa)
        Me.tbSymbols.Controls.Add(Me.btnsetC)
        Me.tbSymbols.Controls.Add(Me.btnsetR)
        Me.tbSymbols.Controls.Add(Me.btnsetQ)
        Me.tbSymbols.Controls.Add(Me.btnsetZ)
        Me.tbSymbols.Controls.Add(Me.btnsetN)
        Me.tbSymbols.Location = New System.Drawing.Point(4, 22)
        Me.tbSymbols.Name = "tbSymbols"
        Me.tbSymbols.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSymbols.Size = New System.Drawing.Size(650, 358)
        Me.tbSymbols.TabIndex = 0
        Me.tbSymbols.Text = "Σύμβολα"
        Me.tbSymbols.UseVisualStyleBackColor = True
        '
        'Button102
        '
        Me.Button102.Image = CType(resources.GetObject("Button102.Image"), System.Drawing.Image)
        Me.Button102.Location = New System.Drawing.Point(293, 264)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(64, 32)
        Me.Button102.TabIndex = 101
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Image = CType(resources.GetObject("Button103.Image"), System.Drawing.Image)
        Me.Button103.Location = New System.Drawing.Point(574, 264)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(64, 32)
        Me.Button103.TabIndex = 100
        Me.Button103.UseVisualStyleBackColor = True
        '
        'Button104
        '
        Me.Button104.Image = CType(resources.GetObject("Button104.Image"), System.Drawing.Image)
        Me.Button104.Location = New System.Drawing.Point(504, 264)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(64, 32)
        Me.Button104.TabIndex = 99
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.Image = CType(resources.GetObject("Button105.Image"), System.Drawing.Image)
        Me.Button105.Location = New System.Drawing.Point(434, 264)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(64, 32)
        Me.Button105.TabIndex = 98
        Me.Button105.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Image = CType(resources.GetObject("Button106.Image"), System.Drawing.Image)
        Me.Button106.Location = New System.Drawing.Point(364, 264)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(64, 32)
        Me.Button106.TabIndex = 97
        Me.Button106.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Image = CType(resources.GetObject("Button101.Image"), System.Drawing.Image)
        Me.Button101.Location = New System.Drawing.Point(293, 228)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(64, 32)
        Me.Button101.TabIndex = 96
        Me.Button101.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Image = CType(resources.GetObject("Button100.Image"), System.Drawing.Image)
        Me.Button100.Location = New System.Drawing.Point(574, 228)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(64, 32)
        Me.Button100.TabIndex = 95
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Image = CType(resources.GetObject("Button99.Image"), System.Drawing.Image)
        Me.Button99.Location = New System.Drawing.Point(504, 228)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(64, 32)
        Me.Button99.TabIndex = 94
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Image = CType(resources.GetObject("Button98.Image"), System.Drawing.Image)
        Me.Button98.Location = New System.Drawing.Point(434, 228)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(64, 32)
        Me.Button98.TabIndex = 93
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Image = CType(resources.GetObject("Button97.Image"), System.Drawing.Image)
        Me.Button97.Location = New System.Drawing.Point(364, 228)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(64, 32)
        Me.Button97.TabIndex = 92
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.Image = CType(resources.GetObject("Button84.Image"), System.Drawing.Image)
        Me.Button84.Location = New System.Drawing.Point(409, 179)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(48, 44)
        Me.Button84.TabIndex = 91
        Me.Button84.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.Image = CType(resources.GetObject("Button80.Image"), System.Drawing.Image)
        Me.Button80.Location = New System.Drawing.Point(415, 9)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(34, 34)
        Me.Button80.TabIndex = 90
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button79
        '
        Me.Button79.Image = CType(resources.GetObject("Button79.Image"), System.Drawing.Image)
        Me.Button79.Location = New System.Drawing.Point(341, 9)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(34, 34)
        Me.Button79.TabIndex = 89
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.Image = CType(resources.GetObject("Button78.Image"), System.Drawing.Image)
        Me.Button78.Location = New System.Drawing.Point(156, 9)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(34, 34)
        Me.Button78.TabIndex = 88
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button77
        '
        Me.Button77.Image = CType(resources.GetObject("Button77.Image"), System.Drawing.Image)
        Me.Button77.Location = New System.Drawing.Point(119, 9)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(34, 34)
        Me.Button77.TabIndex = 87
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Image = CType(resources.GetObject("Button76.Image"), System.Drawing.Image)
        Me.Button76.Location = New System.Drawing.Point(45, 9)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(34, 34)
        Me.Button76.TabIndex = 86
        Me.Button76.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Image = CType(resources.GetObject("Button75.Image"), System.Drawing.Image)
        Me.Button75.Location = New System.Drawing.Point(267, 9)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(34, 34)
        Me.Button75.TabIndex = 85
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Image = CType(resources.GetObject("Button74.Image"), System.Drawing.Image)
        Me.Button74.Location = New System.Drawing.Point(230, 9)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(34, 34)
        Me.Button74.TabIndex = 84
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Image = CType(resources.GetObject("Button70.Image"), System.Drawing.Image)
        Me.Button70.Location = New System.Drawing.Point(222, 264)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(36, 32)
        Me.Button70.TabIndex = 83
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Image = CType(resources.GetObject("Button69.Image"), System.Drawing.Image)
        Me.Button69.Location = New System.Drawing.Point(179, 264)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(36, 32)
        Me.Button69.TabIndex = 82
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Image = CType(resources.GetObject("Button68.Image"), System.Drawing.Image)
        Me.Button68.Location = New System.Drawing.Point(136, 264)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(36, 32)
        Me.Button68.TabIndex = 81
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Image = CType(resources.GetObject("Button67.Image"), System.Drawing.Image)
        Me.Button67.Location = New System.Drawing.Point(93, 264)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(36, 32)
        Me.Button67.TabIndex = 80
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Image = CType(resources.GetObject("Button66.Image"), System.Drawing.Image)
        Me.Button66.Location = New System.Drawing.Point(50, 264)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(36, 32)
        Me.Button66.TabIndex = 79
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Image = CType(resources.GetObject("Button65.Image"), System.Drawing.Image)
        Me.Button65.Location = New System.Drawing.Point(7, 264)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(36, 32)
        Me.Button65.TabIndex = 78
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Image = CType(resources.GetObject("Button61.Image"), System.Drawing.Image)
        Me.Button61.Location = New System.Drawing.Point(459, 95)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(36, 32)
        Me.Button61.TabIndex = 77
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Image = CType(resources.GetObject("Button60.Image"), System.Drawing.Image)
        Me.Button60.Location = New System.Drawing.Point(418, 95)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(36, 32)
        Me.Button60.TabIndex = 76
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Image = CType(resources.GetObject("Button59.Image"), System.Drawing.Image)
        Me.Button59.Location = New System.Drawing.Point(377, 95)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(36, 32)
        Me.Button59.TabIndex = 75
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Image = CType(resources.GetObject("Button58.Image"), System.Drawing.Image)
        Me.Button58.Location = New System.Drawing.Point(336, 95)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(36, 32)
        Me.Button58.TabIndex = 74
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Image = CType(resources.GetObject("Button57.Image"), System.Drawing.Image)
        Me.Button57.Location = New System.Drawing.Point(295, 95)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(36, 32)
        Me.Button57.TabIndex = 73
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Image = CType(resources.GetObject("Button56.Image"), System.Drawing.Image)
        Me.Button56.Location = New System.Drawing.Point(254, 95)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(36, 32)
        Me.Button56.TabIndex = 72
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Image = CType(resources.GetObject("Button53.Image"), System.Drawing.Image)
        Me.Button53.Location = New System.Drawing.Point(68, 137)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(53, 33)
        Me.Button53.TabIndex = 71
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Image = CType(resources.GetObject("Button52.Image"), System.Drawing.Image)
        Me.Button52.Location = New System.Drawing.Point(261, 53)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(36, 32)
        Me.Button52.TabIndex = 70
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Image = CType(resources.GetObject("Button51.Image"), System.Drawing.Image)
        Me.Button51.Location = New System.Drawing.Point(177, 53)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(36, 32)
        Me.Button51.TabIndex = 69
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Image = CType(resources.GetObject("Button50.Image"), System.Drawing.Image)
        Me.Button50.Location = New System.Drawing.Point(135, 53)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(36, 32)
        Me.Button50.TabIndex = 68
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Image = CType(resources.GetObject("Button49.Image"), System.Drawing.Image)
        Me.Button49.Location = New System.Drawing.Point(400, 307)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(51, 32)
        Me.Button49.TabIndex = 67
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Image = CType(resources.GetObject("Button48.Image"), System.Drawing.Image)
        Me.Button48.Location = New System.Drawing.Point(456, 307)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(51, 32)
        Me.Button48.TabIndex = 66
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Image = CType(resources.GetObject("Button47.Image"), System.Drawing.Image)
        Me.Button47.Location = New System.Drawing.Point(344, 307)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(51, 32)
        Me.Button47.TabIndex = 65
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Image = CType(resources.GetObject("Button46.Image"), System.Drawing.Image)
        Me.Button46.Location = New System.Drawing.Point(288, 307)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(51, 32)
        Me.Button46.TabIndex = 64
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Image = CType(resources.GetObject("Button45.Image"), System.Drawing.Image)
        Me.Button45.Location = New System.Drawing.Point(588, 187)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(50, 31)
        Me.Button45.TabIndex = 63
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Image = CType(resources.GetObject("Button44.Image"), System.Drawing.Image)
        Me.Button44.Location = New System.Drawing.Point(531, 187)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(50, 31)
        Me.Button44.TabIndex = 62
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Image)
        Me.Button43.Location = New System.Drawing.Point(474, 187)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(50, 31)
        Me.Button43.TabIndex = 61
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Image)
        Me.Button40.Location = New System.Drawing.Point(359, 179)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(48, 44)
        Me.Button40.TabIndex = 60
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Image)
        Me.Button39.Location = New System.Drawing.Point(309, 179)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(48, 44)
        Me.Button39.TabIndex = 59
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.Location = New System.Drawing.Point(259, 179)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(48, 44)
        Me.Button38.TabIndex = 58
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Image = CType(resources.GetObject("Button34.Image"), System.Drawing.Image)
        Me.Button34.Location = New System.Drawing.Point(94, 234)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(35, 20)
        Me.Button34.TabIndex = 57
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.Location = New System.Drawing.Point(51, 234)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(35, 20)
        Me.Button33.TabIndex = 56
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.Location = New System.Drawing.Point(8, 234)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(35, 20)
        Me.Button32.TabIndex = 55
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Image = CType(resources.GetObject("Button31.Image"), System.Drawing.Image)
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button31.Location = New System.Drawing.Point(137, 234)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(35, 20)
        Me.Button31.TabIndex = 54
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.Location = New System.Drawing.Point(602, 137)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(36, 34)
        Me.Button30.TabIndex = 53
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Image)
        Me.Button29.Location = New System.Drawing.Point(245, 137)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(53, 33)
        Me.Button29.TabIndex = 52
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.Location = New System.Drawing.Point(304, 137)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(53, 33)
        Me.Button28.TabIndex = 51
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.Location = New System.Drawing.Point(64, 307)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(51, 32)
        Me.Button27.TabIndex = 50
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.Location = New System.Drawing.Point(345, 53)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(36, 32)
        Me.Button26.TabIndex = 49
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.Location = New System.Drawing.Point(560, 49)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(36, 32)
        Me.Button25.TabIndex = 48
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(560, 11)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(36, 32)
        Me.Button24.TabIndex = 47
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(172, 95)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(36, 32)
        Me.Button23.TabIndex = 46
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(90, 95)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(36, 32)
        Me.Button22.TabIndex = 45
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(131, 95)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(36, 32)
        Me.Button21.TabIndex = 44
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(213, 95)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(36, 32)
        Me.Button19.TabIndex = 43
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(176, 307)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(51, 32)
        Me.Button18.TabIndex = 42
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(232, 307)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(51, 32)
        Me.Button17.TabIndex = 41
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(9, 53)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(36, 32)
        Me.Button16.TabIndex = 40
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(51, 53)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(36, 32)
        Me.Button15.TabIndex = 39
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(120, 307)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(51, 32)
        Me.Button14.TabIndex = 38
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(518, 137)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(36, 34)
        Me.Button13.TabIndex = 37
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(560, 137)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(36, 33)
        Me.Button12.TabIndex = 36
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(303, 53)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(36, 32)
        Me.Button11.TabIndex = 35
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(8, 306)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(51, 32)
        Me.Button10.TabIndex = 34
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(518, 29)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(36, 32)
        Me.Button9.TabIndex = 33
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(602, 29)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(36, 32)
        Me.Button8.TabIndex = 32
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(551, 307)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(25, 34)
        Me.Button7.TabIndex = 31
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(186, 137)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(53, 33)
        Me.Button6.TabIndex = 30
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(127, 137)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(53, 33)
        Me.Button5.TabIndex = 29
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(9, 137)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(53, 33)
        Me.Button4.TabIndex = 28
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnveca
        '
        Me.btnveca.Image = CType(resources.GetObject("btnveca.Image"), System.Drawing.Image)
        Me.btnveca.Location = New System.Drawing.Point(49, 95)
        Me.btnveca.Name = "btnveca"
        Me.btnveca.Size = New System.Drawing.Size(36, 32)
        Me.btnveca.TabIndex = 22
        Me.btnveca.UseVisualStyleBackColor = True
        '
        'btnbara
        '
        Me.btnbara.Image = CType(resources.GetObject("btnbara.Image"), System.Drawing.Image)
        Me.btnbara.Location = New System.Drawing.Point(8, 95)
        Me.btnbara.Name = "btnbara"
        Me.btnbara.Size = New System.Drawing.Size(36, 32)
        Me.btnbara.TabIndex = 21
        Me.btnbara.UseVisualStyleBackColor = True
        '
        'btnexpa
        '
        Me.btnexpa.Image = CType(resources.GetObject("btnexpa.Image"), System.Drawing.Image)
        Me.btnexpa.Location = New System.Drawing.Point(59, 180)
        Me.btnexpa.Name = "btnexpa"
        Me.btnexpa.Size = New System.Drawing.Size(48, 44)
        Me.btnexpa.TabIndex = 20
        Me.btnexpa.UseVisualStyleBackColor = True
        '
        'btnnthroot
        '
        Me.btnnthroot.Image = CType(resources.GetObject("btnnthroot.Image"), System.Drawing.Image)
        Me.btnnthroot.Location = New System.Drawing.Point(159, 180)
        Me.btnnthroot.Name = "btnnthroot"
        Me.btnnthroot.Size = New System.Drawing.Size(48, 44)
        Me.btnnthroot.TabIndex = 19
        Me.btnnthroot.UseVisualStyleBackColor = True
        '
        'btnxovery
        '
        Me.btnxovery.Image = CType(resources.GetObject("btnxovery.Image"), System.Drawing.Image)
        Me.btnxovery.Location = New System.Drawing.Point(209, 180)
        Me.btnxovery.Name = "btnxovery"
        Me.btnxovery.Size = New System.Drawing.Size(48, 44)
        Me.btnxovery.TabIndex = 17
        Me.btnxovery.UseVisualStyleBackColor = True
        '
        'btnsqrtx
        '
        Me.btnsqrtx.Image = CType(resources.GetObject("btnsqrtx.Image"), System.Drawing.Image)
        Me.btnsqrtx.Location = New System.Drawing.Point(109, 180)
        Me.btnsqrtx.Name = "btnsqrtx"
        Me.btnsqrtx.Size = New System.Drawing.Size(48, 44)
        Me.btnsqrtx.TabIndex = 18
        Me.btnsqrtx.UseVisualStyleBackColor = True
        '
        'btnnotin
        '
        Me.btnnotin.Image = CType(resources.GetObject("btnnotin.Image"), System.Drawing.Image)
        Me.btnnotin.Location = New System.Drawing.Point(582, 307)
        Me.btnnotin.Name = "btnnotin"
        Me.btnnotin.Size = New System.Drawing.Size(25, 34)
        Me.btnnotin.TabIndex = 10
        Me.btnnotin.UseVisualStyleBackColor = True
        '
        'btnin
        '
        Me.btnin.Image = CType(resources.GetObject("btnin.Image"), System.Drawing.Image)
        Me.btnin.Location = New System.Drawing.Point(520, 307)
        Me.btnin.Name = "btnin"
        Me.btnin.Size = New System.Drawing.Size(25, 34)
        Me.btnin.TabIndex = 9
        Me.btnin.UseVisualStyleBackColor = True
        '
        'btninfty
        '
        Me.btninfty.Image = CType(resources.GetObject("btninfty.Image"), System.Drawing.Image)
        Me.btninfty.Location = New System.Drawing.Point(219, 52)
        Me.btninfty.Name = "btninfty"
        Me.btninfty.Size = New System.Drawing.Size(36, 32)
        Me.btninfty.TabIndex = 8
        Me.btninfty.UseVisualStyleBackColor = True
        '
        'btnemptyset
        '
        Me.btnemptyset.Image = CType(resources.GetObject("btnemptyset.Image"), System.Drawing.Image)
        Me.btnemptyset.Location = New System.Drawing.Point(93, 53)
        Me.btnemptyset.Name = "btnemptyset"
        Me.btnemptyset.Size = New System.Drawing.Size(36, 32)
        Me.btnemptyset.TabIndex = 7
        Me.btnemptyset.UseVisualStyleBackColor = True
        '
        'btnexists
        '
        Me.btnexists.Image = CType(resources.GetObject("btnexists.Image"), System.Drawing.Image)
        Me.btnexists.Location = New System.Drawing.Point(613, 306)
        Me.btnexists.Name = "btnexists"
        Me.btnexists.Size = New System.Drawing.Size(25, 34)
        Me.btnexists.TabIndex = 6
        Me.btnexists.UseVisualStyleBackColor = True
        '
        'btnabsa
        '
        Me.btnabsa.Image = CType(resources.GetObject("btnabsa.Image"), System.Drawing.Image)
        Me.btnabsa.Location = New System.Drawing.Point(9, 180)
        Me.btnabsa.Name = "btnabsa"
        Me.btnabsa.Size = New System.Drawing.Size(48, 44)
        Me.btnabsa.TabIndex = 5
        Me.btnabsa.UseVisualStyleBackColor = True
        '
        'btnsetC
        '
        Me.btnsetC.Image = CType(resources.GetObject("btnsetC.Image"), System.Drawing.Image)
        Me.btnsetC.Location = New System.Drawing.Point(378, 9)
        Me.btnsetC.Name = "btnsetC"
        Me.btnsetC.Size = New System.Drawing.Size(34, 34)
        Me.btnsetC.TabIndex = 4
        Me.btnsetC.UseVisualStyleBackColor = True
        '
        'btnsetR
        '
        Me.btnsetR.Image = CType(resources.GetObject("btnsetR.Image"), System.Drawing.Image)
        Me.btnsetR.Location = New System.Drawing.Point(193, 9)
        Me.btnsetR.Name = "btnsetR"
        Me.btnsetR.Size = New System.Drawing.Size(34, 34)
        Me.btnsetR.TabIndex = 3
        Me.btnsetR.UseVisualStyleBackColor = True
        '
        'btnsetQ
        '
        Me.btnsetQ.Image = CType(resources.GetObject("btnsetQ.Image"), System.Drawing.Image)
        Me.btnsetQ.Location = New System.Drawing.Point(304, 9)
        Me.btnsetQ.Name = "btnsetQ"
        Me.btnsetQ.Size = New System.Drawing.Size(34, 34)
        Me.btnsetQ.TabIndex = 2
        Me.btnsetQ.UseVisualStyleBackColor = True
        '
        'btnsetZ
        '
        Me.btnsetZ.Image = CType(resources.GetObject("btnsetZ.Image"), System.Drawing.Image)
        Me.btnsetZ.Location = New System.Drawing.Point(82, 9)
        Me.btnsetZ.Name = "btnsetZ"
        Me.btnsetZ.Size = New System.Drawing.Size(34, 34)
        Me.btnsetZ.TabIndex = 1
        Me.btnsetZ.UseVisualStyleBackColor = True
        '
        'btnsetN
        '
        Me.btnsetN.Image = CType(resources.GetObject("btnsetN.Image"), System.Drawing.Image)
        Me.btnsetN.Location = New System.Drawing.Point(8, 9)
        Me.btnsetN.Name = "btnsetN"
        Me.btnsetN.Size = New System.Drawing.Size(34, 34)
        Me.btnsetN.TabIndex = 0
        Me.btnsetN.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button95)
        Me.TabPage1.Controls.Add(Me.Button94)
        Me.TabPage1.Controls.Add(Me.Button93)
        Me.TabPage1.Controls.Add(Me.Button86)
        Me.TabPage1.Controls.Add(Me.Button85)
        Me.TabPage1.Controls.Add(Me.Button62)
        Me.TabPage1.Controls.Add(Me.Button37)
        Me.TabPage1.Controls.Add(Me.Button36)
        Me.TabPage1.Controls.Add(Me.Button35)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.btnproda)
        Me.TabPage1.Controls.Add(Me.btniiinta)
        Me.TabPage1.Controls.Add(Me.btniint)
        Me.TabPage1.Controls.Add(Me.sumfrom3b)
        Me.TabPage1.Controls.Add(Me.btnsuma)
        Me.TabPage1.Controls.Add(Me.btninta)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(650, 358)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Όριο, άθροισμα και ολοκλήρωμα"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button95
        '
        Me.Button95.Image = CType(resources.GetObject("Button95.Image"), System.Drawing.Image)
        Me.Button95.Location = New System.Drawing.Point(553, 199)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(90, 143)
        Me.Button95.TabIndex = 52
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.Image = CType(resources.GetObject("Button94.Image"), System.Drawing.Image)
        Me.Button94.Location = New System.Drawing.Point(473, 199)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(68, 143)
        Me.Button94.TabIndex = 51
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Image = CType(resources.GetObject("Button93.Image"), System.Drawing.Image)
        Me.Button93.Location = New System.Drawing.Point(393, 199)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(68, 143)
        Me.Button93.TabIndex = 50
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button86
        '
        Me.Button86.Image = CType(resources.GetObject("Button86.Image"), System.Drawing.Image)
        Me.Button86.Location = New System.Drawing.Point(176, 185)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(57, 47)
        Me.Button86.TabIndex = 49
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.Image = CType(resources.GetObject("Button85.Image"), System.Drawing.Image)
        Me.Button85.Location = New System.Drawing.Point(89, 185)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(68, 47)
        Me.Button85.TabIndex = 48
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Image = CType(resources.GetObject("Button62.Image"), System.Drawing.Image)
        Me.Button62.Location = New System.Drawing.Point(340, 102)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(48, 55)
        Me.Button62.TabIndex = 47
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Image = CType(resources.GetObject("Button37.Image"), System.Drawing.Image)
        Me.Button37.Location = New System.Drawing.Point(469, 17)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(68, 66)
        Me.Button37.TabIndex = 44
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Image = CType(resources.GetObject("Button36.Image"), System.Drawing.Image)
        Me.Button36.Location = New System.Drawing.Point(393, 17)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(68, 66)
        Me.Button36.TabIndex = 43
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(317, 17)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(68, 66)
        Me.Button35.TabIndex = 42
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(89, 17)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(68, 66)
        Me.Button20.TabIndex = 41
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(13, 185)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 47)
        Me.Button2.TabIndex = 40
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(205, 102)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 55)
        Me.Button1.TabIndex = 39
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnproda
        '
        Me.btnproda.Image = CType(resources.GetObject("btnproda.Image"), System.Drawing.Image)
        Me.btnproda.Location = New System.Drawing.Point(141, 102)
        Me.btnproda.Name = "btnproda"
        Me.btnproda.Size = New System.Drawing.Size(48, 55)
        Me.btnproda.TabIndex = 38
        Me.btnproda.UseVisualStyleBackColor = True
        '
        'btniiinta
        '
        Me.btniiinta.Image = CType(resources.GetObject("btniiinta.Image"), System.Drawing.Image)
        Me.btniiinta.Location = New System.Drawing.Point(241, 17)
        Me.btniiinta.Name = "btniiinta"
        Me.btniiinta.Size = New System.Drawing.Size(68, 66)
        Me.btniiinta.TabIndex = 37
        Me.btniiinta.UseVisualStyleBackColor = True
        '
        'btniint
        '
        Me.btniint.Image = CType(resources.GetObject("btniint.Image"), System.Drawing.Image)
        Me.btniint.Location = New System.Drawing.Point(165, 17)
        Me.btniint.Name = "btniint"
        Me.btniint.Size = New System.Drawing.Size(68, 66)
        Me.btniint.TabIndex = 36
        Me.btniint.UseVisualStyleBackColor = True
        '
        'sumfrom3b
        '
        Me.sumfrom3b.Image = CType(resources.GetObject("sumfrom3b.Image"), System.Drawing.Image)
        Me.sumfrom3b.Location = New System.Drawing.Point(77, 102)
        Me.sumfrom3b.Name = "sumfrom3b"
        Me.sumfrom3b.Size = New System.Drawing.Size(48, 55)
        Me.sumfrom3b.TabIndex = 35
        Me.sumfrom3b.UseVisualStyleBackColor = True
        '
        'btnsuma
        '
        Me.btnsuma.Image = CType(resources.GetObject("btnsuma.Image"), System.Drawing.Image)
        Me.btnsuma.Location = New System.Drawing.Point(13, 102)
        Me.btnsuma.Name = "btnsuma"
        Me.btnsuma.Size = New System.Drawing.Size(48, 55)
        Me.btnsuma.TabIndex = 34
        Me.btnsuma.UseVisualStyleBackColor = True
        '
        'btninta
        '
        Me.btninta.Image = CType(resources.GetObject("btninta.Image"), System.Drawing.Image)
        Me.btninta.Location = New System.Drawing.Point(13, 17)
        Me.btninta.Name = "btninta"
        Me.btninta.Size = New System.Drawing.Size(68, 66)
        Me.btninta.TabIndex = 32
        Me.btninta.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button96)
        Me.TabPage2.Controls.Add(Me.Button92)
        Me.TabPage2.Controls.Add(Me.Button91)
        Me.TabPage2.Controls.Add(Me.Button90)
        Me.TabPage2.Controls.Add(Me.Button89)
        Me.TabPage2.Controls.Add(Me.Button88)
        Me.TabPage2.Controls.Add(Me.Button87)
        Me.TabPage2.Controls.Add(Me.Button83)
        Me.TabPage2.Controls.Add(Me.Button82)
        Me.TabPage2.Controls.Add(Me.Button81)
        Me.TabPage2.Controls.Add(Me.Button73)
        Me.TabPage2.Controls.Add(Me.Button72)
        Me.TabPage2.Controls.Add(Me.Button71)
        Me.TabPage2.Controls.Add(Me.Button64)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button42)
        Me.TabPage2.Controls.Add(Me.Button41)
        Me.TabPage2.Controls.Add(Me.Button63)
        Me.TabPage2.Controls.Add(Me.Button55)
        Me.TabPage2.Controls.Add(Me.Button54)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(650, 358)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Μορφοποίηση"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Image = CType(resources.GetObject("Button96.Image"), System.Drawing.Image)
        Me.Button96.Location = New System.Drawing.Point(249, 12)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(90, 61)
        Me.Button96.TabIndex = 65
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Image = CType(resources.GetObject("Button92.Image"), System.Drawing.Image)
        Me.Button92.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button92.Location = New System.Drawing.Point(8, 306)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(113, 32)
        Me.Button92.TabIndex = 64
        Me.Button92.Text = "Κυανό χρώμα"
        Me.Button92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button92.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Image = CType(resources.GetObject("Button91.Image"), System.Drawing.Image)
        Me.Button91.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button91.Location = New System.Drawing.Point(8, 264)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(113, 32)
        Me.Button91.TabIndex = 63
        Me.Button91.Text = "Κίτρινο χρώμα"
        Me.Button91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Image = CType(resources.GetObject("Button90.Image"), System.Drawing.Image)
        Me.Button90.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button90.Location = New System.Drawing.Point(8, 222)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(113, 32)
        Me.Button90.TabIndex = 62
        Me.Button90.Text = "Πράσινο χρώμα"
        Me.Button90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Image = CType(resources.GetObject("Button89.Image"), System.Drawing.Image)
        Me.Button89.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button89.Location = New System.Drawing.Point(8, 180)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(113, 32)
        Me.Button89.TabIndex = 61
        Me.Button89.Text = "Κόκκινο χρώμα"
        Me.Button89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Image = CType(resources.GetObject("Button88.Image"), System.Drawing.Image)
        Me.Button88.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button88.Location = New System.Drawing.Point(8, 138)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(113, 32)
        Me.Button88.TabIndex = 60
        Me.Button88.Text = "Γαλάζιο χρώμα"
        Me.Button88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.Image = CType(resources.GetObject("Button87.Image"), System.Drawing.Image)
        Me.Button87.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button87.Location = New System.Drawing.Point(8, 96)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(113, 32)
        Me.Button87.TabIndex = 59
        Me.Button87.Text = "Μέγεθος 16"
        Me.Button87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button87.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.Image = CType(resources.GetObject("Button83.Image"), System.Drawing.Image)
        Me.Button83.Location = New System.Drawing.Point(528, 291)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(103, 56)
        Me.Button83.TabIndex = 58
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Image = CType(resources.GetObject("Button82.Image"), System.Drawing.Image)
        Me.Button82.Location = New System.Drawing.Point(528, 223)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(106, 56)
        Me.Button82.TabIndex = 57
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.Image = CType(resources.GetObject("Button81.Image"), System.Drawing.Image)
        Me.Button81.Location = New System.Drawing.Point(528, 155)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(106, 56)
        Me.Button81.TabIndex = 56
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Image = CType(resources.GetObject("Button73.Image"), System.Drawing.Image)
        Me.Button73.Location = New System.Drawing.Point(289, 110)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(50, 77)
        Me.Button73.TabIndex = 55
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Image = CType(resources.GetObject("Button72.Image"), System.Drawing.Image)
        Me.Button72.Location = New System.Drawing.Point(354, 12)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(90, 61)
        Me.Button72.TabIndex = 54
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Image = CType(resources.GetObject("Button71.Image"), System.Drawing.Image)
        Me.Button71.Location = New System.Drawing.Point(144, 12)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(90, 61)
        Me.Button71.TabIndex = 53
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Image = CType(resources.GetObject("Button64.Image"), System.Drawing.Image)
        Me.Button64.Location = New System.Drawing.Point(157, 291)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(169, 51)
        Me.Button64.TabIndex = 52
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(157, 214)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(169, 51)
        Me.Button3.TabIndex = 51
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Image = CType(resources.GetObject("Button42.Image"), System.Drawing.Image)
        Me.Button42.Location = New System.Drawing.Point(216, 110)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(50, 77)
        Me.Button42.TabIndex = 50
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Me.Button41.Location = New System.Drawing.Point(144, 110)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(50, 77)
        Me.Button41.TabIndex = 49
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Image = CType(resources.GetObject("Button63.Image"), System.Drawing.Image)
        Me.Button63.Location = New System.Drawing.Point(534, 19)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(97, 76)
        Me.Button63.TabIndex = 48
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Image = CType(resources.GetObject("Button55.Image"), System.Drawing.Image)
        Me.Button55.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button55.Location = New System.Drawing.Point(8, 54)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(113, 32)
        Me.Button55.TabIndex = 47
        Me.Button55.Text = "Πλάγια γραφή"
        Me.Button55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Image = CType(resources.GetObject("Button54.Image"), System.Drawing.Image)
        Me.Button54.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button54.Location = New System.Drawing.Point(8, 12)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(113, 32)
        Me.Button54.TabIndex = 46
        Me.Button54.Text = "Έντονη γραφή"
        Me.Button54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button54.UseVisualStyleBackColor = True
        '
        'frmMathematicalFormulas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 396)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMathematicalFormulas"
        Me.Text = "Εισαγωγή κώδικα LibreOffice Math"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.tbSymbols.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
