<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPuppetOptions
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.gbPuppet = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDfltZ = New System.Windows.Forms.TextBox()
        Me.txtDfltY = New System.Windows.Forms.TextBox()
        Me.txtDfltX = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEnZ = New System.Windows.Forms.CheckBox()
        Me.chkEnY = New System.Windows.Forms.CheckBox()
        Me.chkEnX = New System.Windows.Forms.CheckBox()
        Me.lblServoNum = New System.Windows.Forms.Label()
        Me.chkRevZ = New System.Windows.Forms.CheckBox()
        Me.chkRevY = New System.Windows.Forms.CheckBox()
        Me.chkRevX = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.txtMaxZ = New System.Windows.Forms.TextBox()
        Me.txtMinZ = New System.Windows.Forms.TextBox()
        Me.txtMaxY = New System.Windows.Forms.TextBox()
        Me.txtMinY = New System.Windows.Forms.TextBox()
        Me.numZ = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.txtMaxX = New System.Windows.Forms.TextBox()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.txtMinX = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtMaxJSB3 = New System.Windows.Forms.TextBox()
        Me.txtMinJSB3 = New System.Windows.Forms.TextBox()
        Me.txtMaxJSB2 = New System.Windows.Forms.TextBox()
        Me.txtMinJSB2 = New System.Windows.Forms.TextBox()
        Me.numJSB3 = New System.Windows.Forms.NumericUpDown()
        Me.txtMaxJSB1 = New System.Windows.Forms.TextBox()
        Me.numJSB1 = New System.Windows.Forms.NumericUpDown()
        Me.txtMinJSB1 = New System.Windows.Forms.TextBox()
        Me.numJSB2 = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkRevJS3 = New System.Windows.Forms.CheckBox()
        Me.chkRevJS2 = New System.Windows.Forms.CheckBox()
        Me.chkRevJS1 = New System.Windows.Forms.CheckBox()
        Me.txtMaxJS3 = New System.Windows.Forms.TextBox()
        Me.txtMinJS3 = New System.Windows.Forms.TextBox()
        Me.txtMaxJS2 = New System.Windows.Forms.TextBox()
        Me.txtMinJS2 = New System.Windows.Forms.TextBox()
        Me.numJS3 = New System.Windows.Forms.NumericUpDown()
        Me.txtMaxJS1 = New System.Windows.Forms.TextBox()
        Me.numJS1 = New System.Windows.Forms.NumericUpDown()
        Me.txtMinJS1 = New System.Windows.Forms.TextBox()
        Me.numJS2 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDfltJS3 = New System.Windows.Forms.TextBox()
        Me.txtDfltJS2 = New System.Windows.Forms.TextBox()
        Me.txtDfltJS1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkEnJSB3 = New System.Windows.Forms.CheckBox()
        Me.chkEnJSB2 = New System.Windows.Forms.CheckBox()
        Me.chkEnJSB1 = New System.Windows.Forms.CheckBox()
        Me.chkEnJS3 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkEnJS2 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkEnJS1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numPWR = New System.Windows.Forms.NumericUpDown()
        Me.chkEnPWR = New System.Windows.Forms.CheckBox()
        Me.groupboxBS = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numBS = New System.Windows.Forms.NumericUpDown()
        Me.chkEnBS = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.groupboxEYE = New System.Windows.Forms.GroupBox()
        Me.numEyeVal = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkEYE = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.numEye = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkEnHSync = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.numLORUnit = New System.Windows.Forms.NumericUpDown()
        Me.gbPuppet.SuspendLayout()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJSB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJSB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJSB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numJS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numPWR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxBS.SuspendLayout()
        CType(Me.numBS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxEYE.SuspendLayout()
        CType(Me.numEyeVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numLORUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(689, 250)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(63, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'gbPuppet
        '
        Me.gbPuppet.Controls.Add(Me.Label11)
        Me.gbPuppet.Controls.Add(Me.txtDfltZ)
        Me.gbPuppet.Controls.Add(Me.txtDfltY)
        Me.gbPuppet.Controls.Add(Me.txtDfltX)
        Me.gbPuppet.Controls.Add(Me.Label6)
        Me.gbPuppet.Controls.Add(Me.chkEnZ)
        Me.gbPuppet.Controls.Add(Me.chkEnY)
        Me.gbPuppet.Controls.Add(Me.chkEnX)
        Me.gbPuppet.Controls.Add(Me.lblServoNum)
        Me.gbPuppet.Controls.Add(Me.chkRevZ)
        Me.gbPuppet.Controls.Add(Me.chkRevY)
        Me.gbPuppet.Controls.Add(Me.chkRevX)
        Me.gbPuppet.Controls.Add(Me.Label2)
        Me.gbPuppet.Controls.Add(Me.lblMax)
        Me.gbPuppet.Controls.Add(Me.lblMin)
        Me.gbPuppet.Controls.Add(Me.txtMaxZ)
        Me.gbPuppet.Controls.Add(Me.txtMinZ)
        Me.gbPuppet.Controls.Add(Me.txtMaxY)
        Me.gbPuppet.Controls.Add(Me.txtMinY)
        Me.gbPuppet.Controls.Add(Me.numZ)
        Me.gbPuppet.Controls.Add(Me.numY)
        Me.gbPuppet.Controls.Add(Me.txtMaxX)
        Me.gbPuppet.Controls.Add(Me.numX)
        Me.gbPuppet.Controls.Add(Me.txtMinX)
        Me.gbPuppet.Location = New System.Drawing.Point(12, 12)
        Me.gbPuppet.Name = "gbPuppet"
        Me.gbPuppet.Size = New System.Drawing.Size(229, 161)
        Me.gbPuppet.TabIndex = 0
        Me.gbPuppet.TabStop = False
        Me.gbPuppet.Text = "Head Tracking Servo Parameters"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Default"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDfltZ
        '
        Me.txtDfltZ.Location = New System.Drawing.Point(172, 87)
        Me.txtDfltZ.Name = "txtDfltZ"
        Me.txtDfltZ.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltZ.TabIndex = 17
        Me.txtDfltZ.Text = "3000"
        Me.txtDfltZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDfltY
        '
        Me.txtDfltY.Location = New System.Drawing.Point(119, 87)
        Me.txtDfltY.Name = "txtDfltY"
        Me.txtDfltY.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltY.TabIndex = 12
        Me.txtDfltY.Text = "3000"
        Me.txtDfltY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDfltX
        '
        Me.txtDfltX.Location = New System.Drawing.Point(66, 87)
        Me.txtDfltX.Name = "txtDfltX"
        Me.txtDfltX.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltX.TabIndex = 7
        Me.txtDfltX.Text = "3000"
        Me.txtDfltX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Enable"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnZ
        '
        Me.chkEnZ.AutoSize = True
        Me.chkEnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnZ.Location = New System.Drawing.Point(171, 17)
        Me.chkEnZ.Name = "chkEnZ"
        Me.chkEnZ.Size = New System.Drawing.Size(52, 16)
        Me.chkEnZ.TabIndex = 105
        Me.chkEnZ.Text = "Roll(Z)"
        Me.chkEnZ.UseVisualStyleBackColor = True
        '
        'chkEnY
        '
        Me.chkEnY.AutoSize = True
        Me.chkEnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnY.Location = New System.Drawing.Point(117, 17)
        Me.chkEnY.Name = "chkEnY"
        Me.chkEnY.Size = New System.Drawing.Size(56, 16)
        Me.chkEnY.TabIndex = 104
        Me.chkEnY.Text = "Pitch(Y)"
        Me.chkEnY.UseVisualStyleBackColor = True
        '
        'chkEnX
        '
        Me.chkEnX.AutoSize = True
        Me.chkEnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnX.Location = New System.Drawing.Point(65, 17)
        Me.chkEnX.Name = "chkEnX"
        Me.chkEnX.Size = New System.Drawing.Size(54, 16)
        Me.chkEnX.TabIndex = 103
        Me.chkEnX.Text = "Yaw(X)"
        Me.chkEnX.UseVisualStyleBackColor = True
        '
        'lblServoNum
        '
        Me.lblServoNum.AutoSize = True
        Me.lblServoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServoNum.Location = New System.Drawing.Point(12, 37)
        Me.lblServoNum.Name = "lblServoNum"
        Me.lblServoNum.Size = New System.Drawing.Size(45, 13)
        Me.lblServoNum.TabIndex = 0
        Me.lblServoNum.Text = "Servo #"
        Me.lblServoNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRevZ
        '
        Me.chkRevZ.AutoSize = True
        Me.chkRevZ.Location = New System.Drawing.Point(188, 140)
        Me.chkRevZ.Name = "chkRevZ"
        Me.chkRevZ.Size = New System.Drawing.Size(15, 14)
        Me.chkRevZ.TabIndex = 19
        Me.chkRevZ.UseVisualStyleBackColor = True
        '
        'chkRevY
        '
        Me.chkRevY.AutoSize = True
        Me.chkRevY.Location = New System.Drawing.Point(134, 140)
        Me.chkRevY.Name = "chkRevY"
        Me.chkRevY.Size = New System.Drawing.Size(15, 14)
        Me.chkRevY.TabIndex = 14
        Me.chkRevY.UseVisualStyleBackColor = True
        '
        'chkRevX
        '
        Me.chkRevX.AutoSize = True
        Me.chkRevX.Location = New System.Drawing.Point(83, 139)
        Me.chkRevX.Name = "chkRevX"
        Me.chkRevX.Size = New System.Drawing.Size(15, 14)
        Me.chkRevX.TabIndex = 9
        Me.chkRevX.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Reverse"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.Location = New System.Drawing.Point(12, 116)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(51, 13)
        Me.lblMax.TabIndex = 3
        Me.lblMax.Text = "Maximum"
        Me.lblMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMin
        '
        Me.lblMin.AutoSize = True
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.Location = New System.Drawing.Point(12, 64)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(48, 13)
        Me.lblMin.TabIndex = 1
        Me.lblMin.Text = "Minimum"
        Me.lblMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxZ
        '
        Me.txtMaxZ.Location = New System.Drawing.Point(172, 113)
        Me.txtMaxZ.Name = "txtMaxZ"
        Me.txtMaxZ.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxZ.TabIndex = 18
        Me.txtMaxZ.Text = "3600"
        Me.txtMaxZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinZ
        '
        Me.txtMinZ.Location = New System.Drawing.Point(172, 61)
        Me.txtMinZ.Name = "txtMinZ"
        Me.txtMinZ.Size = New System.Drawing.Size(47, 20)
        Me.txtMinZ.TabIndex = 16
        Me.txtMinZ.Text = "2400"
        Me.txtMinZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaxY
        '
        Me.txtMaxY.Location = New System.Drawing.Point(119, 113)
        Me.txtMaxY.Name = "txtMaxY"
        Me.txtMaxY.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxY.TabIndex = 13
        Me.txtMaxY.Text = "3600"
        Me.txtMaxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinY
        '
        Me.txtMinY.Location = New System.Drawing.Point(119, 61)
        Me.txtMinY.Name = "txtMinY"
        Me.txtMinY.Size = New System.Drawing.Size(47, 20)
        Me.txtMinY.TabIndex = 11
        Me.txtMinY.Text = "2400"
        Me.txtMinY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numZ
        '
        Me.numZ.Location = New System.Drawing.Point(172, 35)
        Me.numZ.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numZ.Name = "numZ"
        Me.numZ.Size = New System.Drawing.Size(47, 20)
        Me.numZ.TabIndex = 15
        Me.numZ.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(119, 35)
        Me.numY.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(47, 20)
        Me.numY.TabIndex = 10
        Me.numY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMaxX
        '
        Me.txtMaxX.Location = New System.Drawing.Point(66, 113)
        Me.txtMaxX.Name = "txtMaxX"
        Me.txtMaxX.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxX.TabIndex = 8
        Me.txtMaxX.Text = "3600"
        Me.txtMaxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(66, 35)
        Me.numX.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(47, 20)
        Me.numX.TabIndex = 5
        Me.numX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMinX
        '
        Me.txtMinX.Location = New System.Drawing.Point(66, 61)
        Me.txtMinX.Name = "txtMinX"
        Me.txtMinX.Size = New System.Drawing.Size(47, 20)
        Me.txtMinX.TabIndex = 6
        Me.txtMinX.Text = "2400"
        Me.txtMinX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(265, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "Pressed"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(270, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 100
        Me.Label20.Text = "Normal"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(265, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 99
        Me.Label21.Text = "Servo #"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxJSB3
        '
        Me.txtMaxJSB3.Location = New System.Drawing.Point(422, 87)
        Me.txtMaxJSB3.Name = "txtMaxJSB3"
        Me.txtMaxJSB3.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJSB3.TabIndex = 23
        Me.txtMaxJSB3.Text = "3600"
        Me.txtMaxJSB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinJSB3
        '
        Me.txtMinJSB3.Location = New System.Drawing.Point(422, 61)
        Me.txtMinJSB3.Name = "txtMinJSB3"
        Me.txtMinJSB3.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJSB3.TabIndex = 22
        Me.txtMinJSB3.Text = "2400"
        Me.txtMinJSB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaxJSB2
        '
        Me.txtMaxJSB2.Location = New System.Drawing.Point(369, 87)
        Me.txtMaxJSB2.Name = "txtMaxJSB2"
        Me.txtMaxJSB2.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJSB2.TabIndex = 20
        Me.txtMaxJSB2.Text = "3600"
        Me.txtMaxJSB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinJSB2
        '
        Me.txtMinJSB2.Location = New System.Drawing.Point(369, 61)
        Me.txtMinJSB2.Name = "txtMinJSB2"
        Me.txtMinJSB2.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJSB2.TabIndex = 19
        Me.txtMinJSB2.Text = "2400"
        Me.txtMinJSB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJSB3
        '
        Me.numJSB3.Location = New System.Drawing.Point(422, 35)
        Me.numJSB3.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJSB3.Name = "numJSB3"
        Me.numJSB3.Size = New System.Drawing.Size(47, 20)
        Me.numJSB3.TabIndex = 21
        Me.numJSB3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'txtMaxJSB1
        '
        Me.txtMaxJSB1.Location = New System.Drawing.Point(316, 87)
        Me.txtMaxJSB1.Name = "txtMaxJSB1"
        Me.txtMaxJSB1.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJSB1.TabIndex = 17
        Me.txtMaxJSB1.Text = "3600"
        Me.txtMaxJSB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJSB1
        '
        Me.numJSB1.Location = New System.Drawing.Point(316, 35)
        Me.numJSB1.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJSB1.Name = "numJSB1"
        Me.numJSB1.Size = New System.Drawing.Size(47, 20)
        Me.numJSB1.TabIndex = 15
        Me.numJSB1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMinJSB1
        '
        Me.txtMinJSB1.Location = New System.Drawing.Point(316, 61)
        Me.txtMinJSB1.Name = "txtMinJSB1"
        Me.txtMinJSB1.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJSB1.TabIndex = 16
        Me.txtMinJSB1.Text = "2400"
        Me.txtMinJSB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJSB2
        '
        Me.numJSB2.Location = New System.Drawing.Point(369, 35)
        Me.numJSB2.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJSB2.Name = "numJSB2"
        Me.numJSB2.Size = New System.Drawing.Size(47, 20)
        Me.numJSB2.TabIndex = 18
        Me.numJSB2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(247, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 95)
        Me.Panel2.TabIndex = 89
        '
        'chkRevJS3
        '
        Me.chkRevJS3.AutoSize = True
        Me.chkRevJS3.Location = New System.Drawing.Point(197, 140)
        Me.chkRevJS3.Name = "chkRevJS3"
        Me.chkRevJS3.Size = New System.Drawing.Size(15, 14)
        Me.chkRevJS3.TabIndex = 14
        Me.chkRevJS3.UseVisualStyleBackColor = True
        '
        'chkRevJS2
        '
        Me.chkRevJS2.AutoSize = True
        Me.chkRevJS2.Location = New System.Drawing.Point(143, 140)
        Me.chkRevJS2.Name = "chkRevJS2"
        Me.chkRevJS2.Size = New System.Drawing.Size(15, 14)
        Me.chkRevJS2.TabIndex = 9
        Me.chkRevJS2.UseVisualStyleBackColor = True
        '
        'chkRevJS1
        '
        Me.chkRevJS1.AutoSize = True
        Me.chkRevJS1.Location = New System.Drawing.Point(92, 139)
        Me.chkRevJS1.Name = "chkRevJS1"
        Me.chkRevJS1.Size = New System.Drawing.Size(15, 14)
        Me.chkRevJS1.TabIndex = 4
        Me.chkRevJS1.UseVisualStyleBackColor = True
        '
        'txtMaxJS3
        '
        Me.txtMaxJS3.Location = New System.Drawing.Point(181, 113)
        Me.txtMaxJS3.Name = "txtMaxJS3"
        Me.txtMaxJS3.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJS3.TabIndex = 13
        Me.txtMaxJS3.Text = "3600"
        Me.txtMaxJS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinJS3
        '
        Me.txtMinJS3.Location = New System.Drawing.Point(181, 61)
        Me.txtMinJS3.Name = "txtMinJS3"
        Me.txtMinJS3.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJS3.TabIndex = 11
        Me.txtMinJS3.Text = "2400"
        Me.txtMinJS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaxJS2
        '
        Me.txtMaxJS2.Location = New System.Drawing.Point(128, 113)
        Me.txtMaxJS2.Name = "txtMaxJS2"
        Me.txtMaxJS2.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJS2.TabIndex = 8
        Me.txtMaxJS2.Text = "3600"
        Me.txtMaxJS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinJS2
        '
        Me.txtMinJS2.Location = New System.Drawing.Point(128, 61)
        Me.txtMinJS2.Name = "txtMinJS2"
        Me.txtMinJS2.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJS2.TabIndex = 6
        Me.txtMinJS2.Text = "2400"
        Me.txtMinJS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJS3
        '
        Me.numJS3.Location = New System.Drawing.Point(181, 35)
        Me.numJS3.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJS3.Name = "numJS3"
        Me.numJS3.Size = New System.Drawing.Size(47, 20)
        Me.numJS3.TabIndex = 10
        Me.numJS3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'txtMaxJS1
        '
        Me.txtMaxJS1.Location = New System.Drawing.Point(75, 113)
        Me.txtMaxJS1.Name = "txtMaxJS1"
        Me.txtMaxJS1.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxJS1.TabIndex = 3
        Me.txtMaxJS1.Text = "3600"
        Me.txtMaxJS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJS1
        '
        Me.numJS1.Location = New System.Drawing.Point(75, 35)
        Me.numJS1.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJS1.Name = "numJS1"
        Me.numJS1.Size = New System.Drawing.Size(47, 20)
        Me.numJS1.TabIndex = 0
        Me.numJS1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMinJS1
        '
        Me.txtMinJS1.Location = New System.Drawing.Point(75, 61)
        Me.txtMinJS1.Name = "txtMinJS1"
        Me.txtMinJS1.Size = New System.Drawing.Size(47, 20)
        Me.txtMinJS1.TabIndex = 1
        Me.txtMinJS1.Text = "2400"
        Me.txtMinJS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numJS2
        '
        Me.numJS2.Location = New System.Drawing.Point(128, 35)
        Me.numJS2.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numJS2.Name = "numJS2"
        Me.numJS2.Size = New System.Drawing.Size(47, 20)
        Me.numJS2.TabIndex = 5
        Me.numJS2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtDfltJS3)
        Me.GroupBox1.Controls.Add(Me.txtDfltJS2)
        Me.GroupBox1.Controls.Add(Me.txtDfltJS1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkEnJSB3)
        Me.GroupBox1.Controls.Add(Me.chkEnJSB2)
        Me.GroupBox1.Controls.Add(Me.chkEnJSB1)
        Me.GroupBox1.Controls.Add(Me.chkEnJS3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkEnJS2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkEnJS1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.numJS1)
        Me.GroupBox1.Controls.Add(Me.txtMinJS1)
        Me.GroupBox1.Controls.Add(Me.txtMaxJS1)
        Me.GroupBox1.Controls.Add(Me.numJS2)
        Me.GroupBox1.Controls.Add(Me.numJS3)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtMinJS2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtMaxJS2)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtMinJS3)
        Me.GroupBox1.Controls.Add(Me.txtMaxJSB3)
        Me.GroupBox1.Controls.Add(Me.txtMaxJS3)
        Me.GroupBox1.Controls.Add(Me.txtMinJSB3)
        Me.GroupBox1.Controls.Add(Me.chkRevJS1)
        Me.GroupBox1.Controls.Add(Me.txtMaxJSB2)
        Me.GroupBox1.Controls.Add(Me.chkRevJS2)
        Me.GroupBox1.Controls.Add(Me.txtMinJSB2)
        Me.GroupBox1.Controls.Add(Me.chkRevJS3)
        Me.GroupBox1.Controls.Add(Me.numJSB3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.txtMaxJSB1)
        Me.GroupBox1.Controls.Add(Me.numJSB2)
        Me.GroupBox1.Controls.Add(Me.txtMinJSB1)
        Me.GroupBox1.Controls.Add(Me.numJSB1)
        Me.GroupBox1.Location = New System.Drawing.Point(247, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(503, 161)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Joystick Servo Parameters"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Default"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDfltJS3
        '
        Me.txtDfltJS3.Location = New System.Drawing.Point(181, 87)
        Me.txtDfltJS3.Name = "txtDfltJS3"
        Me.txtDfltJS3.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltJS3.TabIndex = 12
        Me.txtDfltJS3.Text = "3000"
        Me.txtDfltJS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDfltJS2
        '
        Me.txtDfltJS2.Location = New System.Drawing.Point(128, 87)
        Me.txtDfltJS2.Name = "txtDfltJS2"
        Me.txtDfltJS2.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltJS2.TabIndex = 7
        Me.txtDfltJS2.Text = "3000"
        Me.txtDfltJS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDfltJS1
        '
        Me.txtDfltJS1.Location = New System.Drawing.Point(75, 87)
        Me.txtDfltJS1.Name = "txtDfltJS1"
        Me.txtDfltJS1.Size = New System.Drawing.Size(47, 20)
        Me.txtDfltJS1.TabIndex = 2
        Me.txtDfltJS1.Text = "3000"
        Me.txtDfltJS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(264, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "Enable"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Enable"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnJSB3
        '
        Me.chkEnJSB3.AutoSize = True
        Me.chkEnJSB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJSB3.Location = New System.Drawing.Point(423, 17)
        Me.chkEnJSB3.Name = "chkEnJSB3"
        Me.chkEnJSB3.Size = New System.Drawing.Size(45, 16)
        Me.chkEnJSB3.TabIndex = 111
        Me.chkEnJSB3.Text = "Btn 3"
        Me.chkEnJSB3.UseVisualStyleBackColor = True
        '
        'chkEnJSB2
        '
        Me.chkEnJSB2.AutoSize = True
        Me.chkEnJSB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJSB2.Location = New System.Drawing.Point(369, 17)
        Me.chkEnJSB2.Name = "chkEnJSB2"
        Me.chkEnJSB2.Size = New System.Drawing.Size(45, 16)
        Me.chkEnJSB2.TabIndex = 110
        Me.chkEnJSB2.Text = "Btn 2"
        Me.chkEnJSB2.UseVisualStyleBackColor = True
        '
        'chkEnJSB1
        '
        Me.chkEnJSB1.AutoSize = True
        Me.chkEnJSB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJSB1.Location = New System.Drawing.Point(315, 17)
        Me.chkEnJSB1.Name = "chkEnJSB1"
        Me.chkEnJSB1.Size = New System.Drawing.Size(45, 16)
        Me.chkEnJSB1.TabIndex = 109
        Me.chkEnJSB1.Text = "Btn 1"
        Me.chkEnJSB1.UseVisualStyleBackColor = True
        '
        'chkEnJS3
        '
        Me.chkEnJS3.AutoSize = True
        Me.chkEnJS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJS3.Location = New System.Drawing.Point(180, 17)
        Me.chkEnJS3.Name = "chkEnJS3"
        Me.chkEnJS3.Size = New System.Drawing.Size(50, 16)
        Me.chkEnJS3.TabIndex = 108
        Me.chkEnJS3.Text = "Axis 3"
        Me.chkEnJS3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Servo #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnJS2
        '
        Me.chkEnJS2.AutoSize = True
        Me.chkEnJS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJS2.Location = New System.Drawing.Point(126, 17)
        Me.chkEnJS2.Name = "chkEnJS2"
        Me.chkEnJS2.Size = New System.Drawing.Size(50, 16)
        Me.chkEnJS2.TabIndex = 107
        Me.chkEnJS2.Text = "Axis 2"
        Me.chkEnJS2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Reverse"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnJS1
        '
        Me.chkEnJS1.AutoSize = True
        Me.chkEnJS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnJS1.Location = New System.Drawing.Point(74, 17)
        Me.chkEnJS1.Name = "chkEnJS1"
        Me.chkEnJS1.Size = New System.Drawing.Size(50, 16)
        Me.chkEnJS1.TabIndex = 106
        Me.chkEnJS1.Text = "Axis 1"
        Me.chkEnJS1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Maximum"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Minimum"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.numPWR)
        Me.GroupBox2.Controls.Add(Me.chkEnPWR)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 179)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(229, 42)
        Me.GroupBox2.TabIndex = 103
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Power 'Relay' (Talnoren BoC Only)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(108, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Address #"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numPWR
        '
        Me.numPWR.Location = New System.Drawing.Point(166, 15)
        Me.numPWR.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numPWR.Name = "numPWR"
        Me.numPWR.Size = New System.Drawing.Size(47, 20)
        Me.numPWR.TabIndex = 1
        Me.numPWR.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkEnPWR
        '
        Me.chkEnPWR.AutoSize = True
        Me.chkEnPWR.Location = New System.Drawing.Point(8, 19)
        Me.chkEnPWR.Name = "chkEnPWR"
        Me.chkEnPWR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEnPWR.Size = New System.Drawing.Size(59, 17)
        Me.chkEnPWR.TabIndex = 0
        Me.chkEnPWR.Text = "Enable"
        Me.chkEnPWR.UseVisualStyleBackColor = True
        '
        'groupboxBS
        '
        Me.groupboxBS.Controls.Add(Me.Label13)
        Me.groupboxBS.Controls.Add(Me.numBS)
        Me.groupboxBS.Controls.Add(Me.chkEnBS)
        Me.groupboxBS.Location = New System.Drawing.Point(248, 179)
        Me.groupboxBS.Name = "groupboxBS"
        Me.groupboxBS.Size = New System.Drawing.Size(200, 42)
        Me.groupboxBS.TabIndex = 104
        Me.groupboxBS.TabStop = False
        Me.groupboxBS.Text = "BattleSwitch (Talnoren BoC Only)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(88, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Address #"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numBS
        '
        Me.numBS.Location = New System.Drawing.Point(144, 15)
        Me.numBS.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numBS.Name = "numBS"
        Me.numBS.Size = New System.Drawing.Size(47, 20)
        Me.numBS.TabIndex = 1
        Me.numBS.Value = New Decimal(New Integer() {38, 0, 0, 0})
        '
        'chkEnBS
        '
        Me.chkEnBS.AutoSize = True
        Me.chkEnBS.Location = New System.Drawing.Point(20, 18)
        Me.chkEnBS.Name = "chkEnBS"
        Me.chkEnBS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEnBS.Size = New System.Drawing.Size(59, 17)
        Me.chkEnBS.TabIndex = 0
        Me.chkEnBS.Text = "Enable"
        Me.chkEnBS.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(15, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(735, 25)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "Be sure these servo limits are set properly to avoid burning out your servos."
        '
        'groupboxEYE
        '
        Me.groupboxEYE.Controls.Add(Me.numEyeVal)
        Me.groupboxEYE.Controls.Add(Me.Label18)
        Me.groupboxEYE.Controls.Add(Me.chkEYE)
        Me.groupboxEYE.Controls.Add(Me.Label16)
        Me.groupboxEYE.Controls.Add(Me.numEye)
        Me.groupboxEYE.Location = New System.Drawing.Point(12, 228)
        Me.groupboxEYE.Name = "groupboxEYE"
        Me.groupboxEYE.Size = New System.Drawing.Size(397, 42)
        Me.groupboxEYE.TabIndex = 105
        Me.groupboxEYE.TabStop = False
        Me.groupboxEYE.Text = "Eye Color (Talnoren BoC Only)"
        '
        'numEyeVal
        '
        Me.numEyeVal.Location = New System.Drawing.Point(333, 14)
        Me.numEyeVal.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numEyeVal.Name = "numEyeVal"
        Me.numEyeVal.Size = New System.Drawing.Size(47, 20)
        Me.numEyeVal.TabIndex = 59
        Me.numEyeVal.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(261, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Default Value"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEYE
        '
        Me.chkEYE.AutoSize = True
        Me.chkEYE.Location = New System.Drawing.Point(8, 18)
        Me.chkEYE.Name = "chkEYE"
        Me.chkEYE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEYE.Size = New System.Drawing.Size(59, 17)
        Me.chkEYE.TabIndex = 56
        Me.chkEYE.Text = "Enable"
        Me.chkEYE.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(87, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Bright/Strobe Addr #"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numEye
        '
        Me.numEye.Location = New System.Drawing.Point(198, 16)
        Me.numEye.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numEye.Name = "numEye"
        Me.numEye.Size = New System.Drawing.Size(47, 20)
        Me.numEye.TabIndex = 1
        Me.numEye.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.chkEnHSync)
        Me.GroupBox3.Location = New System.Drawing.Point(454, 179)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(219, 91)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Helmsman LINK"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(6, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 52)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "On 'Connect' - Helmsman will stop playing." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "On 'Disconnect' - Helmsman will resume" & _
            " playback based on settings in Helmsman."
        '
        'chkEnHSync
        '
        Me.chkEnHSync.AutoSize = True
        Me.chkEnHSync.Location = New System.Drawing.Point(66, 16)
        Me.chkEnHSync.Name = "chkEnHSync"
        Me.chkEnHSync.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEnHSync.Size = New System.Drawing.Size(59, 17)
        Me.chkEnHSync.TabIndex = 1
        Me.chkEnHSync.Text = "Enable"
        Me.chkEnHSync.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.numLORUnit)
        Me.GroupBox4.Location = New System.Drawing.Point(679, 179)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(71, 65)
        Me.GroupBox4.TabIndex = 105
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LOR"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "Unit #"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numLORUnit
        '
        Me.numLORUnit.Location = New System.Drawing.Point(12, 34)
        Me.numLORUnit.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numLORUnit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLORUnit.Name = "numLORUnit"
        Me.numLORUnit.Size = New System.Drawing.Size(47, 20)
        Me.numLORUnit.TabIndex = 1
        Me.numLORUnit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dlgPuppetOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 309)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.groupboxEYE)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.groupboxBS)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbPuppet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPuppetOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Puppet Mode Options"
        Me.gbPuppet.ResumeLayout(False)
        Me.gbPuppet.PerformLayout()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJSB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJSB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJSB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numJS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numPWR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxBS.ResumeLayout(False)
        Me.groupboxBS.PerformLayout()
        CType(Me.numBS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxEYE.ResumeLayout(False)
        Me.groupboxEYE.PerformLayout()
        CType(Me.numEyeVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numLORUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents gbPuppet As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMaxJSB3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinJSB3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxJSB2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinJSB2 As System.Windows.Forms.TextBox
    Friend WithEvents numJSB3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMaxJSB1 As System.Windows.Forms.TextBox
    Friend WithEvents numJSB1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMinJSB1 As System.Windows.Forms.TextBox
    Friend WithEvents numJSB2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkRevJS3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRevJS2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRevJS1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMaxJS3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinJS3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxJS2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinJS2 As System.Windows.Forms.TextBox
    Friend WithEvents numJS3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMaxJS1 As System.Windows.Forms.TextBox
    Friend WithEvents numJS1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMinJS1 As System.Windows.Forms.TextBox
    Friend WithEvents numJS2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRevZ As System.Windows.Forms.CheckBox
    Friend WithEvents chkRevY As System.Windows.Forms.CheckBox
    Friend WithEvents chkRevX As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblServoNum As System.Windows.Forms.Label
    Friend WithEvents txtMaxZ As System.Windows.Forms.TextBox
    Friend WithEvents txtMinZ As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxY As System.Windows.Forms.TextBox
    Friend WithEvents txtMinY As System.Windows.Forms.TextBox
    Friend WithEvents numZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMaxX As System.Windows.Forms.TextBox
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMinX As System.Windows.Forms.TextBox
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkEnX As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnZ As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnY As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJS3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJS2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJS1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJSB3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJSB2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnJSB1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numPWR As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnPWR As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDfltZ As System.Windows.Forms.TextBox
    Friend WithEvents txtDfltY As System.Windows.Forms.TextBox
    Friend WithEvents txtDfltX As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDfltJS3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDfltJS2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDfltJS1 As System.Windows.Forms.TextBox
    Friend WithEvents groupboxBS As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numBS As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnBS As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents groupboxEYE As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numEye As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEYE As System.Windows.Forms.CheckBox
    Friend WithEvents numEyeVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkEnHSync As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents numLORUnit As System.Windows.Forms.NumericUpDown
End Class
