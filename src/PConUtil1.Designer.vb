Partial Class PConUtil1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents btnCncl As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents proIDBoxRTF As System.Windows.Forms.RichTextBox
    Friend WithEvents UnPiBox As System.Windows.Forms.TextBox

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PConUtil1))
        Me.btnCncl = New System.Windows.Forms.Button
        Me.UnPiBox = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.proIDBoxRTF = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'btnCncl
        '
        Me.btnCncl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCncl.Location = New System.Drawing.Point(424, 240)
        Me.btnCncl.Name = "btnCncl"
        Me.btnCncl.Size = New System.Drawing.Size(64, 23)
        Me.btnCncl.TabIndex = 0
        Me.btnCncl.Text = "Cancel"
        '
        'UnPiBox
        '
        Me.UnPiBox.BackColor = System.Drawing.SystemColors.Info
        Me.UnPiBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnPiBox.Location = New System.Drawing.Point(176, 200)
        Me.UnPiBox.MaxLength = 20
        Me.UnPiBox.Name = "UnPiBox"
        Me.UnPiBox.Size = New System.Drawing.Size(176, 20)
        Me.UnPiBox.TabIndex = 1
        Me.UnPiBox.Text = ""
        Me.UnPiBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(232, 232)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(352, 240)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(48, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'proIDBoxRTF
        '
        Me.proIDBoxRTF.BackColor = System.Drawing.SystemColors.Info
        Me.proIDBoxRTF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proIDBoxRTF.Location = New System.Drawing.Point(64, 8)
        Me.proIDBoxRTF.Name = "proIDBoxRTF"
        Me.proIDBoxRTF.ReadOnly = True
        Me.proIDBoxRTF.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.proIDBoxRTF.Size = New System.Drawing.Size(368, 176)
        Me.proIDBoxRTF.TabIndex = 4
        Me.proIDBoxRTF.Text = ""
        '
        'PConUtil1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(498, 272)
        Me.Controls.Add(Me.proIDBoxRTF)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UnPiBox)
        Me.Controls.Add(Me.btnCncl)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PConUtil1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profile Configuration Utility"
        Me.ResumeLayout(False)

    End Sub

End Class
