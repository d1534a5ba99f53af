<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrialPeriodDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents TrialText As System.Windows.Forms.Label
    Friend WithEvents UsedTrialBar As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReg))
        Me.TrialPeriodDisplay = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrialText = New System.Windows.Forms.Label()
        Me.UsedTrialBar = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.unregbutton = New System.Windows.Forms.Button()
        Me.unlockbutton = New System.Windows.Forms.Button()
        Me.buybutton = New System.Windows.Forms.Button()
        Me.exitbutton = New System.Windows.Forms.Button()
        Me.About = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TrialPeriodDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UsedTrialBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.About, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrialPeriodDisplay
        '
        Me.TrialPeriodDisplay.BackColor = System.Drawing.Color.Transparent
        Me.TrialPeriodDisplay.Image = CType(resources.GetObject("TrialPeriodDisplay.Image"), System.Drawing.Image)
        Me.TrialPeriodDisplay.Location = New System.Drawing.Point(8, 120)
        Me.TrialPeriodDisplay.Name = "TrialPeriodDisplay"
        Me.TrialPeriodDisplay.Size = New System.Drawing.Size(624, 32)
        Me.TrialPeriodDisplay.TabIndex = 0
        Me.TrialPeriodDisplay.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(120, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(488, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(120, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "In order to continue to use it beyond the alloted trial period you must register." & _
            ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrialText
        '
        Me.TrialText.BackColor = System.Drawing.Color.Transparent
        Me.TrialText.ForeColor = System.Drawing.Color.Black
        Me.TrialText.Location = New System.Drawing.Point(8, 152)
        Me.TrialText.Name = "TrialText"
        Me.TrialText.Size = New System.Drawing.Size(624, 16)
        Me.TrialText.TabIndex = 3
        Me.TrialText.Text = "You have 30 days remaining in your free trial period."
        Me.TrialText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UsedTrialBar
        '
        Me.UsedTrialBar.BackColor = System.Drawing.Color.Transparent
        Me.UsedTrialBar.Image = CType(resources.GetObject("UsedTrialBar.Image"), System.Drawing.Image)
        Me.UsedTrialBar.Location = New System.Drawing.Point(312, 120)
        Me.UsedTrialBar.Name = "UsedTrialBar"
        Me.UsedTrialBar.Size = New System.Drawing.Size(320, 32)
        Me.UsedTrialBar.TabIndex = 4
        Me.UsedTrialBar.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'unregbutton
        '
        Me.unregbutton.BackColor = System.Drawing.Color.Transparent
        Me.unregbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.unregbutton.ForeColor = System.Drawing.Color.Black
        Me.unregbutton.Image = CType(resources.GetObject("unregbutton.Image"), System.Drawing.Image)
        Me.unregbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.unregbutton.Location = New System.Drawing.Point(8, 176)
        Me.unregbutton.Name = "unregbutton"
        Me.unregbutton.Size = New System.Drawing.Size(168, 56)
        Me.unregbutton.TabIndex = 6
        Me.unregbutton.Text = "Continue Unregistered"
        Me.unregbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.unregbutton.UseVisualStyleBackColor = False
        '
        'unlockbutton
        '
        Me.unlockbutton.BackColor = System.Drawing.Color.Transparent
        Me.unlockbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.unlockbutton.ForeColor = System.Drawing.Color.Black
        Me.unlockbutton.Image = CType(resources.GetObject("unlockbutton.Image"), System.Drawing.Image)
        Me.unlockbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.unlockbutton.Location = New System.Drawing.Point(184, 176)
        Me.unlockbutton.Name = "unlockbutton"
        Me.unlockbutton.Size = New System.Drawing.Size(184, 56)
        Me.unlockbutton.TabIndex = 7
        Me.unlockbutton.Text = "Unlock Program"
        Me.unlockbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.unlockbutton.UseVisualStyleBackColor = False
        '
        'buybutton
        '
        Me.buybutton.BackColor = System.Drawing.Color.Transparent
        Me.buybutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buybutton.ForeColor = System.Drawing.Color.Black
        Me.buybutton.Image = CType(resources.GetObject("buybutton.Image"), System.Drawing.Image)
        Me.buybutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buybutton.Location = New System.Drawing.Point(376, 176)
        Me.buybutton.Name = "buybutton"
        Me.buybutton.Size = New System.Drawing.Size(184, 56)
        Me.buybutton.TabIndex = 8
        Me.buybutton.Text = "Obtain Unlock Key"
        Me.buybutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buybutton.UseVisualStyleBackColor = False
        '
        'exitbutton
        '
        Me.exitbutton.BackColor = System.Drawing.Color.Transparent
        Me.exitbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.exitbutton.ForeColor = System.Drawing.Color.Black
        Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
        Me.exitbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.exitbutton.Location = New System.Drawing.Point(576, 176)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.Size = New System.Drawing.Size(60, 56)
        Me.exitbutton.TabIndex = 9
        Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'About
        '
        Me.About.BackColor = System.Drawing.Color.Transparent
        Me.About.Image = CType(resources.GetObject("About.Image"), System.Drawing.Image)
        Me.About.Location = New System.Drawing.Point(624, 0)
        Me.About.Name = "About"
        Me.About.Size = New System.Drawing.Size(16, 16)
        Me.About.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.About.TabIndex = 10
        Me.About.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'frmReg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(640, 244)
        Me.ControlBox = False
        Me.Controls.Add(Me.About)
        Me.Controls.Add(Me.exitbutton)
        Me.Controls.Add(Me.buybutton)
        Me.Controls.Add(Me.unlockbutton)
        Me.Controls.Add(Me.unregbutton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UsedTrialBar)
        Me.Controls.Add(Me.TrialText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TrialPeriodDisplay)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        CType(Me.TrialPeriodDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UsedTrialBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.About, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents unregbutton As System.Windows.Forms.Button
    Friend WithEvents unlockbutton As System.Windows.Forms.Button
    Friend WithEvents buybutton As System.Windows.Forms.Button
    Friend WithEvents exitbutton As System.Windows.Forms.Button
    Friend WithEvents About As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
