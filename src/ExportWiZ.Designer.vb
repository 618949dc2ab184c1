Partial Class ExportWiZ
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ExportWiZ))
        Me.btnCncl = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.lblProfS = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblSelect = New System.Windows.Forms.Label
        Me.lblClick = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblTarg = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.lblDrive = New System.Windows.Forms.Label
        Me.btnFinish = New System.Windows.Forms.Button
        Me.PictDisc = New System.Windows.Forms.PictureBox
        Me.PictFloppy = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lbTransfer = New System.Windows.Forms.Label
        Me.lbInsert = New System.Windows.Forms.Label
        Me.lbDrive = New System.Windows.Forms.Label
        Me.lbFinish = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'btnCncl
        '
        Me.btnCncl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCncl.Location = New System.Drawing.Point(392, 232)
        Me.btnCncl.Name = "btnCncl"
        Me.btnCncl.TabIndex = 0
        Me.btnCncl.Text = "Cancel"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(232, 224)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Info
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.Location = New System.Drawing.Point(280, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(176, 173)
        Me.ListBox1.TabIndex = 2
        '
        'lblProfS
        '
        Me.lblProfS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfS.Location = New System.Drawing.Point(312, 8)
        Me.lblProfS.Name = "lblProfS"
        Me.lblProfS.Size = New System.Drawing.Size(120, 23)
        Me.lblProfS.TabIndex = 3
        Me.lblProfS.Text = "Profile Selector"
        Me.lblProfS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNext
        '
        Me.btnNext.Enabled = False
        Me.btnNext.Location = New System.Drawing.Point(296, 232)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "Next"
        '
        'lblSelect
        '
        Me.lblSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelect.Location = New System.Drawing.Point(56, 120)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(176, 48)
        Me.lblSelect.TabIndex = 5
        Me.lblSelect.Text = "* Select the Life Line Profile Package You Desire to Export"
        '
        'lblClick
        '
        Me.lblClick.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClick.Location = New System.Drawing.Point(56, 176)
        Me.lblClick.Name = "lblClick"
        Me.lblClick.Size = New System.Drawing.Size(120, 40)
        Me.lblClick.TabIndex = 6
        Me.lblClick.Text = "*Click ""Next"" to Continue"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Location = New System.Drawing.Point(64, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = ""
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTarg
        '
        Me.lblTarg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarg.Location = New System.Drawing.Point(96, 8)
        Me.lblTarg.Name = "lblTarg"
        Me.lblTarg.Size = New System.Drawing.Size(104, 24)
        Me.lblTarg.TabIndex = 8
        Me.lblTarg.Text = "Target Profile"
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Info
        Me.ListBox2.Location = New System.Drawing.Point(376, 40)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.ScrollAlwaysVisible = True
        Me.ListBox2.Size = New System.Drawing.Size(48, 173)
        Me.ListBox2.TabIndex = 9
        Me.ListBox2.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 224)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(208, 20)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.Text = ""
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(88, 248)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Text = "TextBox3"
        Me.TextBox3.Visible = False
        '
        'lblDrive
        '
        Me.lblDrive.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrive.Location = New System.Drawing.Point(368, 8)
        Me.lblDrive.Name = "lblDrive"
        Me.lblDrive.Size = New System.Drawing.Size(104, 23)
        Me.lblDrive.TabIndex = 13
        Me.lblDrive.Text = "Drive Selector"
        Me.lblDrive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDrive.Visible = False
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(296, 232)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.TabIndex = 14
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.Visible = False
        '
        'PictDisc
        '
        Me.PictDisc.Image = CType(resources.GetObject("PictDisc.Image"), System.Drawing.Image)
        Me.PictDisc.Location = New System.Drawing.Point(440, 112)
        Me.PictDisc.Name = "PictDisc"
        Me.PictDisc.Size = New System.Drawing.Size(32, 32)
        Me.PictDisc.TabIndex = 15
        Me.PictDisc.TabStop = False
        Me.PictDisc.Visible = False
        '
        'PictFloppy
        '
        Me.PictFloppy.Image = CType(resources.GetObject("PictFloppy.Image"), System.Drawing.Image)
        Me.PictFloppy.Location = New System.Drawing.Point(440, 64)
        Me.PictFloppy.Name = "PictFloppy"
        Me.PictFloppy.Size = New System.Drawing.Size(32, 40)
        Me.PictFloppy.TabIndex = 16
        Me.PictFloppy.TabStop = False
        Me.PictFloppy.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(208, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(40, 72)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 18
        Me.PictureBox3.TabStop = False
        '
        'lbTransfer
        '
        Me.lbTransfer.Location = New System.Drawing.Point(104, 80)
        Me.lbTransfer.Name = "lbTransfer"
        Me.lbTransfer.Size = New System.Drawing.Size(80, 23)
        Me.lbTransfer.TabIndex = 19
        Me.lbTransfer.Text = ">>>>>>>>>>"
        '
        'lbInsert
        '
        Me.lbInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInsert.Location = New System.Drawing.Point(56, 112)
        Me.lbInsert.Name = "lbInsert"
        Me.lbInsert.Size = New System.Drawing.Size(144, 23)
        Me.lbInsert.TabIndex = 20
        Me.lbInsert.Text = "* Insert Record Media"
        Me.lbInsert.Visible = False
        '
        'lbDrive
        '
        Me.lbDrive.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDrive.Location = New System.Drawing.Point(56, 136)
        Me.lbDrive.Name = "lbDrive"
        Me.lbDrive.Size = New System.Drawing.Size(144, 48)
        Me.lbDrive.TabIndex = 21
        Me.lbDrive.Text = "*Select Target Drive from the Drive Selector"
        Me.lbDrive.Visible = False
        '
        'lbFinish
        '
        Me.lbFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFinish.Location = New System.Drawing.Point(56, 200)
        Me.lbFinish.Name = "lbFinish"
        Me.lbFinish.Size = New System.Drawing.Size(176, 64)
        Me.lbFinish.TabIndex = 22
        Me.lbFinish.Text = "*Click ""Finish"" when the Export Complete Message Appears in the Target Profile Wi" & _
        "ndow"
        Me.lbFinish.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(80, 80)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(128, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 23
        Me.ProgressBar1.Visible = False
        '
        'ExportWiZ
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(496, 270)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lbDrive)
        Me.Controls.Add(Me.lbInsert)
        Me.Controls.Add(Me.lbTransfer)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictFloppy)
        Me.Controls.Add(Me.PictDisc)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.lblTarg)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblClick)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCncl)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.lblDrive)
        Me.Controls.Add(Me.lblProfS)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.lbFinish)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExportWiZ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Life Line Export Wizard"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCncl As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lblProfS As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents lblClick As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTarg As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDrive As System.Windows.Forms.Label
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents PictDisc As System.Windows.Forms.PictureBox
    Friend WithEvents PictFloppy As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbInsert As System.Windows.Forms.Label
    Friend WithEvents lbDrive As System.Windows.Forms.Label
    Friend WithEvents lbFinish As System.Windows.Forms.Label
    Friend WithEvents lbTransfer As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
