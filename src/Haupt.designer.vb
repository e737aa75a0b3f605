Partial Class Haupt
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.CBComPort = New System.Windows.Forms.ComboBox()
        Me.BT_Port = New System.Windows.Forms.Button()
        Me.TB_kommunikation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.RB_11 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed1 = New System.Windows.Forms.TrackBar()
        Me.BT_S1 = New System.Windows.Forms.Button()
        Me.LB_Stellung1 = New System.Windows.Forms.Label()
        Me.RB_12 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed2 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed2 = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BT_S2 = New System.Windows.Forms.Button()
        Me.LB_Stellung2 = New System.Windows.Forms.Label()
        Me.RB_22 = New System.Windows.Forms.RadioButton()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.RB_21 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed3 = New System.Windows.Forms.TrackBar()
        Me.BT_S3 = New System.Windows.Forms.Button()
        Me.LB_Stellung3 = New System.Windows.Forms.Label()
        Me.RB_32 = New System.Windows.Forms.RadioButton()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.RB_31 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed4 = New System.Windows.Forms.TrackBar()
        Me.BT_S4 = New System.Windows.Forms.Button()
        Me.LB_Stellung4 = New System.Windows.Forms.Label()
        Me.RB_42 = New System.Windows.Forms.RadioButton()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.RB_41 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed5 = New System.Windows.Forms.TrackBar()
        Me.BT_S5 = New System.Windows.Forms.Button()
        Me.LB_Stellung5 = New System.Windows.Forms.Label()
        Me.RB_52 = New System.Windows.Forms.RadioButton()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.RB_51 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label_Speed6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TrackBar_Speed6 = New System.Windows.Forms.TrackBar()
        Me.BT_S6 = New System.Windows.Forms.Button()
        Me.LB_Stellung6 = New System.Windows.Forms.Label()
        Me.RB_62 = New System.Windows.Forms.RadioButton()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.RB_61 = New System.Windows.Forms.RadioButton()
        Me.BT_Servo = New System.Windows.Forms.Button()
        Me.LB_Betriebsbereit = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox_BA = New System.Windows.Forms.GroupBox()
        Me.BA10 = New System.Windows.Forms.RadioButton()
        Me.BA9 = New System.Windows.Forms.RadioButton()
        Me.BA8 = New System.Windows.Forms.RadioButton()
        Me.BA7 = New System.Windows.Forms.RadioButton()
        Me.BA6 = New System.Windows.Forms.RadioButton()
        Me.BA5 = New System.Windows.Forms.RadioButton()
        Me.BA4 = New System.Windows.Forms.RadioButton()
        Me.BA3 = New System.Windows.Forms.RadioButton()
        Me.BA2 = New System.Windows.Forms.RadioButton()
        Me.BA1 = New System.Windows.Forms.RadioButton()
        Me.BT_Bild = New System.Windows.Forms.Button()
        Me.GB_WZ1 = New System.Windows.Forms.GroupBox()
        Me.LB_Wartezeit1 = New System.Windows.Forms.Label()
        Me.BT_WZ1 = New System.Windows.Forms.Button()
        Me.TB_WZ1 = New System.Windows.Forms.TrackBar()
        Me.GB_WZ2 = New System.Windows.Forms.GroupBox()
        Me.LB_Wartezeit2 = New System.Windows.Forms.Label()
        Me.BT_WZ2 = New System.Windows.Forms.Button()
        Me.TB_WZ2 = New System.Windows.Forms.TrackBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GBox_Blinkfrequenz = New System.Windows.Forms.GroupBox()
        Me.Label_Blinkfrequenz = New System.Windows.Forms.Label()
        Me.Button_Blinkfrequenz = New System.Windows.Forms.Button()
        Me.TrackBar_Blinkfrequenz = New System.Windows.Forms.TrackBar()
        Me.GBox_Zeit1 = New System.Windows.Forms.GroupBox()
        Me.LB_Zeit1 = New System.Windows.Forms.Label()
        Me.Button_Zeit1 = New System.Windows.Forms.Button()
        Me.TrackBar_Zeit1 = New System.Windows.Forms.TrackBar()
        Me.GBox_Zeit2 = New System.Windows.Forms.GroupBox()
        Me.LB_Zeit2 = New System.Windows.Forms.Label()
        Me.Button_Zeit2 = New System.Windows.Forms.Button()
        Me.TrackBar_Zeit2 = New System.Windows.Forms.TrackBar()
        Me.GBox_Zeit3 = New System.Windows.Forms.GroupBox()
        Me.LB_Zeit3 = New System.Windows.Forms.Label()
        Me.Button_Zeit3 = New System.Windows.Forms.Button()
        Me.TrackBar_Zeit3 = New System.Windows.Forms.TrackBar()
        Me.BT_Diagnose = New System.Windows.Forms.Button()
        Me.PB_Info = New System.Windows.Forms.PictureBox()
        Me.BT_Debug = New System.Windows.Forms.Button()
        Me.PB_Uebertragung = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar_Speed1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar_Speed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TrackBar_Speed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TrackBar_Speed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TrackBar_Speed5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TrackBar_Speed6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_BA.SuspendLayout()
        Me.GB_WZ1.SuspendLayout()
        CType(Me.TB_WZ1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_WZ2.SuspendLayout()
        CType(Me.TB_WZ2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox_Blinkfrequenz.SuspendLayout()
        CType(Me.TrackBar_Blinkfrequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox_Zeit1.SuspendLayout()
        CType(Me.TrackBar_Zeit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox_Zeit2.SuspendLayout()
        CType(Me.TrackBar_Zeit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox_Zeit3.SuspendLayout()
        CType(Me.TrackBar_Zeit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Uebertragung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 19200
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.RtsEnable = True
        '
        'CBComPort
        '
        Me.CBComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBComPort.FormattingEnabled = True
        Me.CBComPort.Location = New System.Drawing.Point(16, 39)
        Me.CBComPort.Name = "CBComPort"
        Me.CBComPort.Size = New System.Drawing.Size(68, 21)
        Me.CBComPort.TabIndex = 12
        '
        'BT_Port
        '
        Me.BT_Port.Location = New System.Drawing.Point(99, 39)
        Me.BT_Port.Name = "BT_Port"
        Me.BT_Port.Size = New System.Drawing.Size(74, 21)
        Me.BT_Port.TabIndex = 13
        Me.BT_Port.Text = "Öffnen"
        Me.BT_Port.UseVisualStyleBackColor = True
        '
        'TB_kommunikation
        '
        Me.TB_kommunikation.Location = New System.Drawing.Point(805, 23)
        Me.TB_kommunikation.Multiline = True
        Me.TB_kommunikation.Name = "TB_kommunikation"
        Me.TB_kommunikation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_kommunikation.Size = New System.Drawing.Size(279, 671)
        Me.TB_kommunikation.TabIndex = 14
        Me.TB_kommunikation.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Version unbekannt"
        '
        'Timer1
        '
        Me.Timer1.Interval = 150
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 100
        Me.TrackBar1.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar1.Maximum = 63530
        Me.TrackBar1.Minimum = 61530
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar1.TabIndex = 53
        Me.TrackBar1.Value = 61530
        '
        'RB_11
        '
        Me.RB_11.AutoSize = True
        Me.RB_11.Location = New System.Drawing.Point(6, 19)
        Me.RB_11.Name = "RB_11"
        Me.RB_11.Size = New System.Drawing.Size(72, 17)
        Me.RB_11.TabIndex = 54
        Me.RB_11.TabStop = True
        Me.RB_11.Text = "Stellung 1"
        Me.RB_11.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_Speed1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TrackBar_Speed1)
        Me.GroupBox1.Controls.Add(Me.BT_S1)
        Me.GroupBox1.Controls.Add(Me.LB_Stellung1)
        Me.GroupBox1.Controls.Add(Me.RB_12)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.RB_11)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(19, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Servo 1"
        '
        'Label_Speed1
        '
        Me.Label_Speed1.AutoSize = True
        Me.Label_Speed1.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed1.Name = "Label_Speed1"
        Me.Label_Speed1.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed1.TabIndex = 65
        Me.Label_Speed1.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Geschwindigkeit"
        '
        'TrackBar_Speed1
        '
        Me.TrackBar_Speed1.LargeChange = 10
        Me.TrackBar_Speed1.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed1.Maximum = 255
        Me.TrackBar_Speed1.Minimum = 1
        Me.TrackBar_Speed1.Name = "TrackBar_Speed1"
        Me.TrackBar_Speed1.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed1.TabIndex = 63
        Me.TrackBar_Speed1.Value = 255
        '
        'BT_S1
        '
        Me.BT_S1.Location = New System.Drawing.Point(345, 38)
        Me.BT_S1.Name = "BT_S1"
        Me.BT_S1.Size = New System.Drawing.Size(52, 23)
        Me.BT_S1.TabIndex = 56
        Me.BT_S1.Text = "Prog."
        Me.BT_S1.UseVisualStyleBackColor = True
        '
        'LB_Stellung1
        '
        Me.LB_Stellung1.AutoSize = True
        Me.LB_Stellung1.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung1.Name = "LB_Stellung1"
        Me.LB_Stellung1.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung1.TabIndex = 56
        Me.LB_Stellung1.Text = "0"
        '
        'RB_12
        '
        Me.RB_12.AutoSize = True
        Me.RB_12.Location = New System.Drawing.Point(6, 42)
        Me.RB_12.Name = "RB_12"
        Me.RB_12.Size = New System.Drawing.Size(72, 17)
        Me.RB_12.TabIndex = 55
        Me.RB_12.TabStop = True
        Me.RB_12.Text = "Stellung 2"
        Me.RB_12.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_Speed2)
        Me.GroupBox2.Controls.Add(Me.TrackBar_Speed2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.BT_S2)
        Me.GroupBox2.Controls.Add(Me.LB_Stellung2)
        Me.GroupBox2.Controls.Add(Me.RB_22)
        Me.GroupBox2.Controls.Add(Me.TrackBar2)
        Me.GroupBox2.Controls.Add(Me.RB_21)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(19, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Servo 2"
        '
        'Label_Speed2
        '
        Me.Label_Speed2.AutoSize = True
        Me.Label_Speed2.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed2.Name = "Label_Speed2"
        Me.Label_Speed2.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed2.TabIndex = 66
        Me.Label_Speed2.Text = "0"
        '
        'TrackBar_Speed2
        '
        Me.TrackBar_Speed2.LargeChange = 10
        Me.TrackBar_Speed2.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed2.Maximum = 255
        Me.TrackBar_Speed2.Minimum = 1
        Me.TrackBar_Speed2.Name = "TrackBar_Speed2"
        Me.TrackBar_Speed2.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed2.TabIndex = 66
        Me.TrackBar_Speed2.Value = 255
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Geschwindigkeit"
        '
        'BT_S2
        '
        Me.BT_S2.Location = New System.Drawing.Point(345, 38)
        Me.BT_S2.Name = "BT_S2"
        Me.BT_S2.Size = New System.Drawing.Size(52, 23)
        Me.BT_S2.TabIndex = 56
        Me.BT_S2.Text = "Prog."
        Me.BT_S2.UseVisualStyleBackColor = True
        '
        'LB_Stellung2
        '
        Me.LB_Stellung2.AutoSize = True
        Me.LB_Stellung2.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung2.Name = "LB_Stellung2"
        Me.LB_Stellung2.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung2.TabIndex = 56
        Me.LB_Stellung2.Text = "0"
        '
        'RB_22
        '
        Me.RB_22.AutoSize = True
        Me.RB_22.Location = New System.Drawing.Point(6, 42)
        Me.RB_22.Name = "RB_22"
        Me.RB_22.Size = New System.Drawing.Size(72, 17)
        Me.RB_22.TabIndex = 55
        Me.RB_22.TabStop = True
        Me.RB_22.Text = "Stellung 2"
        Me.RB_22.UseVisualStyleBackColor = True
        '
        'TrackBar2
        '
        Me.TrackBar2.LargeChange = 100
        Me.TrackBar2.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar2.Maximum = 63530
        Me.TrackBar2.Minimum = 61530
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar2.TabIndex = 53
        Me.TrackBar2.Value = 61530
        '
        'RB_21
        '
        Me.RB_21.AutoSize = True
        Me.RB_21.Location = New System.Drawing.Point(6, 19)
        Me.RB_21.Name = "RB_21"
        Me.RB_21.Size = New System.Drawing.Size(72, 17)
        Me.RB_21.TabIndex = 54
        Me.RB_21.TabStop = True
        Me.RB_21.Text = "Stellung 1"
        Me.RB_21.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label_Speed3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TrackBar_Speed3)
        Me.GroupBox3.Controls.Add(Me.BT_S3)
        Me.GroupBox3.Controls.Add(Me.LB_Stellung3)
        Me.GroupBox3.Controls.Add(Me.RB_32)
        Me.GroupBox3.Controls.Add(Me.TrackBar3)
        Me.GroupBox3.Controls.Add(Me.RB_31)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(19, 297)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Servo 3"
        '
        'Label_Speed3
        '
        Me.Label_Speed3.AutoSize = True
        Me.Label_Speed3.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed3.Name = "Label_Speed3"
        Me.Label_Speed3.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed3.TabIndex = 67
        Me.Label_Speed3.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Geschwindigkeit"
        '
        'TrackBar_Speed3
        '
        Me.TrackBar_Speed3.LargeChange = 10
        Me.TrackBar_Speed3.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed3.Maximum = 255
        Me.TrackBar_Speed3.Minimum = 1
        Me.TrackBar_Speed3.Name = "TrackBar_Speed3"
        Me.TrackBar_Speed3.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed3.TabIndex = 67
        Me.TrackBar_Speed3.Value = 255
        '
        'BT_S3
        '
        Me.BT_S3.Location = New System.Drawing.Point(345, 38)
        Me.BT_S3.Name = "BT_S3"
        Me.BT_S3.Size = New System.Drawing.Size(52, 23)
        Me.BT_S3.TabIndex = 56
        Me.BT_S3.Text = "Prog."
        Me.BT_S3.UseVisualStyleBackColor = True
        '
        'LB_Stellung3
        '
        Me.LB_Stellung3.AutoSize = True
        Me.LB_Stellung3.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung3.Name = "LB_Stellung3"
        Me.LB_Stellung3.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung3.TabIndex = 56
        Me.LB_Stellung3.Text = "0"
        '
        'RB_32
        '
        Me.RB_32.AutoSize = True
        Me.RB_32.Location = New System.Drawing.Point(6, 42)
        Me.RB_32.Name = "RB_32"
        Me.RB_32.Size = New System.Drawing.Size(72, 17)
        Me.RB_32.TabIndex = 55
        Me.RB_32.TabStop = True
        Me.RB_32.Text = "Stellung 2"
        Me.RB_32.UseVisualStyleBackColor = True
        '
        'TrackBar3
        '
        Me.TrackBar3.LargeChange = 100
        Me.TrackBar3.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar3.Maximum = 63530
        Me.TrackBar3.Minimum = 61530
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar3.TabIndex = 53
        Me.TrackBar3.Value = 61530
        '
        'RB_31
        '
        Me.RB_31.AutoSize = True
        Me.RB_31.Location = New System.Drawing.Point(6, 19)
        Me.RB_31.Name = "RB_31"
        Me.RB_31.Size = New System.Drawing.Size(72, 17)
        Me.RB_31.TabIndex = 54
        Me.RB_31.TabStop = True
        Me.RB_31.Text = "Stellung 1"
        Me.RB_31.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label_Speed4)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.TrackBar_Speed4)
        Me.GroupBox4.Controls.Add(Me.BT_S4)
        Me.GroupBox4.Controls.Add(Me.LB_Stellung4)
        Me.GroupBox4.Controls.Add(Me.RB_42)
        Me.GroupBox4.Controls.Add(Me.TrackBar4)
        Me.GroupBox4.Controls.Add(Me.RB_41)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(19, 398)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox4.TabIndex = 57
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Servo 4"
        '
        'Label_Speed4
        '
        Me.Label_Speed4.AutoSize = True
        Me.Label_Speed4.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed4.Name = "Label_Speed4"
        Me.Label_Speed4.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed4.TabIndex = 68
        Me.Label_Speed4.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Geschwindigkeit"
        '
        'TrackBar_Speed4
        '
        Me.TrackBar_Speed4.LargeChange = 10
        Me.TrackBar_Speed4.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed4.Maximum = 255
        Me.TrackBar_Speed4.Minimum = 1
        Me.TrackBar_Speed4.Name = "TrackBar_Speed4"
        Me.TrackBar_Speed4.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed4.TabIndex = 68
        Me.TrackBar_Speed4.Value = 255
        '
        'BT_S4
        '
        Me.BT_S4.Location = New System.Drawing.Point(345, 38)
        Me.BT_S4.Name = "BT_S4"
        Me.BT_S4.Size = New System.Drawing.Size(52, 23)
        Me.BT_S4.TabIndex = 56
        Me.BT_S4.Text = "Prog."
        Me.BT_S4.UseVisualStyleBackColor = True
        '
        'LB_Stellung4
        '
        Me.LB_Stellung4.AutoSize = True
        Me.LB_Stellung4.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung4.Name = "LB_Stellung4"
        Me.LB_Stellung4.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung4.TabIndex = 56
        Me.LB_Stellung4.Text = "0"
        '
        'RB_42
        '
        Me.RB_42.AutoSize = True
        Me.RB_42.Location = New System.Drawing.Point(6, 42)
        Me.RB_42.Name = "RB_42"
        Me.RB_42.Size = New System.Drawing.Size(72, 17)
        Me.RB_42.TabIndex = 55
        Me.RB_42.TabStop = True
        Me.RB_42.Text = "Stellung 2"
        Me.RB_42.UseVisualStyleBackColor = True
        '
        'TrackBar4
        '
        Me.TrackBar4.LargeChange = 100
        Me.TrackBar4.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar4.Maximum = 63530
        Me.TrackBar4.Minimum = 61530
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar4.TabIndex = 53
        Me.TrackBar4.Value = 61530
        '
        'RB_41
        '
        Me.RB_41.AutoSize = True
        Me.RB_41.Location = New System.Drawing.Point(6, 19)
        Me.RB_41.Name = "RB_41"
        Me.RB_41.Size = New System.Drawing.Size(72, 17)
        Me.RB_41.TabIndex = 54
        Me.RB_41.TabStop = True
        Me.RB_41.Text = "Stellung 1"
        Me.RB_41.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label_Speed5)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.TrackBar_Speed5)
        Me.GroupBox5.Controls.Add(Me.BT_S5)
        Me.GroupBox5.Controls.Add(Me.LB_Stellung5)
        Me.GroupBox5.Controls.Add(Me.RB_52)
        Me.GroupBox5.Controls.Add(Me.TrackBar5)
        Me.GroupBox5.Controls.Add(Me.RB_51)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(19, 499)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox5.TabIndex = 57
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Servo 5"
        '
        'Label_Speed5
        '
        Me.Label_Speed5.AutoSize = True
        Me.Label_Speed5.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed5.Name = "Label_Speed5"
        Me.Label_Speed5.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed5.TabIndex = 70
        Me.Label_Speed5.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Geschwindigkeit"
        '
        'TrackBar_Speed5
        '
        Me.TrackBar_Speed5.LargeChange = 10
        Me.TrackBar_Speed5.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed5.Maximum = 255
        Me.TrackBar_Speed5.Minimum = 1
        Me.TrackBar_Speed5.Name = "TrackBar_Speed5"
        Me.TrackBar_Speed5.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed5.TabIndex = 69
        Me.TrackBar_Speed5.Value = 255
        '
        'BT_S5
        '
        Me.BT_S5.Location = New System.Drawing.Point(345, 38)
        Me.BT_S5.Name = "BT_S5"
        Me.BT_S5.Size = New System.Drawing.Size(52, 23)
        Me.BT_S5.TabIndex = 56
        Me.BT_S5.Text = "Prog."
        Me.BT_S5.UseVisualStyleBackColor = True
        '
        'LB_Stellung5
        '
        Me.LB_Stellung5.AutoSize = True
        Me.LB_Stellung5.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung5.Name = "LB_Stellung5"
        Me.LB_Stellung5.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung5.TabIndex = 56
        Me.LB_Stellung5.Text = "0"
        '
        'RB_52
        '
        Me.RB_52.AutoSize = True
        Me.RB_52.Location = New System.Drawing.Point(6, 42)
        Me.RB_52.Name = "RB_52"
        Me.RB_52.Size = New System.Drawing.Size(72, 17)
        Me.RB_52.TabIndex = 55
        Me.RB_52.TabStop = True
        Me.RB_52.Text = "Stellung 2"
        Me.RB_52.UseVisualStyleBackColor = True
        '
        'TrackBar5
        '
        Me.TrackBar5.LargeChange = 100
        Me.TrackBar5.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar5.Maximum = 63530
        Me.TrackBar5.Minimum = 61530
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar5.TabIndex = 53
        Me.TrackBar5.Value = 61530
        '
        'RB_51
        '
        Me.RB_51.AutoSize = True
        Me.RB_51.Location = New System.Drawing.Point(6, 19)
        Me.RB_51.Name = "RB_51"
        Me.RB_51.Size = New System.Drawing.Size(72, 17)
        Me.RB_51.TabIndex = 54
        Me.RB_51.TabStop = True
        Me.RB_51.Text = "Stellung 1"
        Me.RB_51.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label_Speed6)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.TrackBar_Speed6)
        Me.GroupBox6.Controls.Add(Me.BT_S6)
        Me.GroupBox6.Controls.Add(Me.LB_Stellung6)
        Me.GroupBox6.Controls.Add(Me.RB_62)
        Me.GroupBox6.Controls.Add(Me.TrackBar6)
        Me.GroupBox6.Controls.Add(Me.RB_61)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(19, 600)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(403, 99)
        Me.GroupBox6.TabIndex = 59
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Servo 6"
        '
        'Label_Speed6
        '
        Me.Label_Speed6.AutoSize = True
        Me.Label_Speed6.Location = New System.Drawing.Point(298, 57)
        Me.Label_Speed6.Name = "Label_Speed6"
        Me.Label_Speed6.Size = New System.Drawing.Size(13, 13)
        Me.Label_Speed6.TabIndex = 71
        Me.Label_Speed6.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Geschwindigkeit"
        '
        'TrackBar_Speed6
        '
        Me.TrackBar_Speed6.LargeChange = 10
        Me.TrackBar_Speed6.Location = New System.Drawing.Point(92, 52)
        Me.TrackBar_Speed6.Maximum = 255
        Me.TrackBar_Speed6.Minimum = 1
        Me.TrackBar_Speed6.Name = "TrackBar_Speed6"
        Me.TrackBar_Speed6.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar_Speed6.TabIndex = 70
        Me.TrackBar_Speed6.Value = 255
        '
        'BT_S6
        '
        Me.BT_S6.Location = New System.Drawing.Point(345, 38)
        Me.BT_S6.Name = "BT_S6"
        Me.BT_S6.Size = New System.Drawing.Size(52, 23)
        Me.BT_S6.TabIndex = 56
        Me.BT_S6.Text = "Prog."
        Me.BT_S6.UseVisualStyleBackColor = True
        '
        'LB_Stellung6
        '
        Me.LB_Stellung6.AutoSize = True
        Me.LB_Stellung6.Location = New System.Drawing.Point(298, 19)
        Me.LB_Stellung6.Name = "LB_Stellung6"
        Me.LB_Stellung6.Size = New System.Drawing.Size(13, 13)
        Me.LB_Stellung6.TabIndex = 56
        Me.LB_Stellung6.Text = "0"
        '
        'RB_62
        '
        Me.RB_62.AutoSize = True
        Me.RB_62.Location = New System.Drawing.Point(6, 42)
        Me.RB_62.Name = "RB_62"
        Me.RB_62.Size = New System.Drawing.Size(72, 17)
        Me.RB_62.TabIndex = 55
        Me.RB_62.TabStop = True
        Me.RB_62.Text = "Stellung 2"
        Me.RB_62.UseVisualStyleBackColor = True
        '
        'TrackBar6
        '
        Me.TrackBar6.LargeChange = 100
        Me.TrackBar6.Location = New System.Drawing.Point(92, 17)
        Me.TrackBar6.Maximum = 63530
        Me.TrackBar6.Minimum = 61530
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Size = New System.Drawing.Size(204, 45)
        Me.TrackBar6.TabIndex = 53
        Me.TrackBar6.Value = 61530
        '
        'RB_61
        '
        Me.RB_61.AutoSize = True
        Me.RB_61.Location = New System.Drawing.Point(6, 19)
        Me.RB_61.Name = "RB_61"
        Me.RB_61.Size = New System.Drawing.Size(72, 17)
        Me.RB_61.TabIndex = 54
        Me.RB_61.TabStop = True
        Me.RB_61.Text = "Stellung 1"
        Me.RB_61.UseVisualStyleBackColor = True
        '
        'BT_Servo
        '
        Me.BT_Servo.Enabled = False
        Me.BT_Servo.Location = New System.Drawing.Point(16, 68)
        Me.BT_Servo.Name = "BT_Servo"
        Me.BT_Servo.Size = New System.Drawing.Size(157, 21)
        Me.BT_Servo.TabIndex = 60
        Me.BT_Servo.Text = "Servos einstellen"
        Me.BT_Servo.UseVisualStyleBackColor = True
        '
        'LB_Betriebsbereit
        '
        Me.LB_Betriebsbereit.AutoSize = True
        Me.LB_Betriebsbereit.Location = New System.Drawing.Point(189, 73)
        Me.LB_Betriebsbereit.Name = "LB_Betriebsbereit"
        Me.LB_Betriebsbereit.Size = New System.Drawing.Size(97, 13)
        Me.LB_Betriebsbereit.TabIndex = 62
        Me.LB_Betriebsbereit.Text = "Servos einschalten"
        Me.LB_Betriebsbereit.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'GroupBox_BA
        '
        Me.GroupBox_BA.Controls.Add(Me.BA10)
        Me.GroupBox_BA.Controls.Add(Me.BA9)
        Me.GroupBox_BA.Controls.Add(Me.BA8)
        Me.GroupBox_BA.Controls.Add(Me.BA7)
        Me.GroupBox_BA.Controls.Add(Me.BA6)
        Me.GroupBox_BA.Controls.Add(Me.BA5)
        Me.GroupBox_BA.Controls.Add(Me.BA4)
        Me.GroupBox_BA.Controls.Add(Me.BA3)
        Me.GroupBox_BA.Controls.Add(Me.BA2)
        Me.GroupBox_BA.Controls.Add(Me.BA1)
        Me.GroupBox_BA.Enabled = False
        Me.GroupBox_BA.Location = New System.Drawing.Point(448, 19)
        Me.GroupBox_BA.Name = "GroupBox_BA"
        Me.GroupBox_BA.Size = New System.Drawing.Size(351, 238)
        Me.GroupBox_BA.TabIndex = 63
        Me.GroupBox_BA.TabStop = False
        Me.GroupBox_BA.Text = "Betriebsart wählen"
        '
        'BA10
        '
        Me.BA10.AutoSize = True
        Me.BA10.Location = New System.Drawing.Point(6, 217)
        Me.BA10.Name = "BA10"
        Me.BA10.Size = New System.Drawing.Size(295, 17)
        Me.BA10.TabIndex = 9
        Me.BA10.TabStop = True
        Me.BA10.Text = "Bahnübergänge mit Zeitsteuerung und Momentkontakten"
        Me.BA10.UseVisualStyleBackColor = True
        '
        'BA9
        '
        Me.BA9.AutoSize = True
        Me.BA9.Location = New System.Drawing.Point(6, 195)
        Me.BA9.Name = "BA9"
        Me.BA9.Size = New System.Drawing.Size(336, 17)
        Me.BA9.TabIndex = 8
        Me.BA9.TabStop = True
        Me.BA9.Text = "Bahnübergänge an eingleisiger Strecke mit je 2 Momentkontakten"
        Me.BA9.UseVisualStyleBackColor = True
        '
        'BA8
        '
        Me.BA8.AutoSize = True
        Me.BA8.Location = New System.Drawing.Point(6, 173)
        Me.BA8.Name = "BA8"
        Me.BA8.Size = New System.Drawing.Size(336, 17)
        Me.BA8.TabIndex = 7
        Me.BA8.TabStop = True
        Me.BA8.Text = "Bahnübergänge an eingleisiger Strecke mit je 4 Momentkontakten"
        Me.BA8.UseVisualStyleBackColor = True
        '
        'BA7
        '
        Me.BA7.AutoSize = True
        Me.BA7.Location = New System.Drawing.Point(6, 151)
        Me.BA7.Name = "BA7"
        Me.BA7.Size = New System.Drawing.Size(323, 17)
        Me.BA7.TabIndex = 6
        Me.BA7.TabStop = True
        Me.BA7.Text = "Bahnübergänge an eingleisiger Strecke mit je 2 Lichtschranken"
        Me.BA7.UseVisualStyleBackColor = True
        '
        'BA6
        '
        Me.BA6.AutoSize = True
        Me.BA6.Location = New System.Drawing.Point(6, 129)
        Me.BA6.Name = "BA6"
        Me.BA6.Size = New System.Drawing.Size(323, 17)
        Me.BA6.TabIndex = 5
        Me.BA6.TabStop = True
        Me.BA6.Text = "Bahnübergänge an eingleisiger Strecke mit je 4 Lichtschranken"
        Me.BA6.UseVisualStyleBackColor = True
        '
        'BA5
        '
        Me.BA5.AutoSize = True
        Me.BA5.Location = New System.Drawing.Point(6, 107)
        Me.BA5.Name = "BA5"
        Me.BA5.Size = New System.Drawing.Size(252, 17)
        Me.BA5.TabIndex = 4
        Me.BA5.TabStop = True
        Me.BA5.Text = "zweigleisige Bahnübergänge mit Lichtschranken"
        Me.BA5.UseVisualStyleBackColor = True
        '
        'BA4
        '
        Me.BA4.AutoSize = True
        Me.BA4.Location = New System.Drawing.Point(6, 85)
        Me.BA4.Name = "BA4"
        Me.BA4.Size = New System.Drawing.Size(206, 17)
        Me.BA4.TabIndex = 3
        Me.BA4.TabStop = True
        Me.BA4.Text = "Bahnübergänge mit Momentkontakten"
        Me.BA4.UseVisualStyleBackColor = True
        '
        'BA3
        '
        Me.BA3.AutoSize = True
        Me.BA3.Location = New System.Drawing.Point(6, 63)
        Me.BA3.Name = "BA3"
        Me.BA3.Size = New System.Drawing.Size(197, 17)
        Me.BA3.TabIndex = 2
        Me.BA3.TabStop = True
        Me.BA3.Text = "Bahnübergänge mit Dauerkontakten"
        Me.BA3.UseVisualStyleBackColor = True
        '
        'BA2
        '
        Me.BA2.AutoSize = True
        Me.BA2.Location = New System.Drawing.Point(6, 41)
        Me.BA2.Name = "BA2"
        Me.BA2.Size = New System.Drawing.Size(213, 17)
        Me.BA2.TabIndex = 1
        Me.BA2.TabStop = True
        Me.BA2.Text = "Weichen/Signale mit Momentkontakten"
        Me.BA2.UseVisualStyleBackColor = True
        '
        'BA1
        '
        Me.BA1.AutoSize = True
        Me.BA1.Location = New System.Drawing.Point(6, 19)
        Me.BA1.Name = "BA1"
        Me.BA1.Size = New System.Drawing.Size(204, 17)
        Me.BA1.TabIndex = 0
        Me.BA1.TabStop = True
        Me.BA1.Text = "Weichen/Signale mit Dauerkontakten"
        Me.BA1.UseVisualStyleBackColor = True
        '
        'BT_Bild
        '
        Me.BT_Bild.Enabled = False
        Me.BT_Bild.Location = New System.Drawing.Point(455, 266)
        Me.BT_Bild.Name = "BT_Bild"
        Me.BT_Bild.Size = New System.Drawing.Size(99, 21)
        Me.BT_Bild.TabIndex = 65
        Me.BT_Bild.Text = "Anschlussbild"
        Me.BT_Bild.UseVisualStyleBackColor = True
        '
        'GB_WZ1
        '
        Me.GB_WZ1.Controls.Add(Me.LB_Wartezeit1)
        Me.GB_WZ1.Controls.Add(Me.BT_WZ1)
        Me.GB_WZ1.Controls.Add(Me.TB_WZ1)
        Me.GB_WZ1.Enabled = False
        Me.GB_WZ1.Location = New System.Drawing.Point(448, 364)
        Me.GB_WZ1.Name = "GB_WZ1"
        Me.GB_WZ1.Size = New System.Drawing.Size(351, 59)
        Me.GB_WZ1.TabIndex = 66
        Me.GB_WZ1.TabStop = False
        Me.GB_WZ1.Text = "Wartezeit Bahnübergang 1"
        '
        'LB_Wartezeit1
        '
        Me.LB_Wartezeit1.AutoSize = True
        Me.LB_Wartezeit1.Location = New System.Drawing.Point(288, 11)
        Me.LB_Wartezeit1.Name = "LB_Wartezeit1"
        Me.LB_Wartezeit1.Size = New System.Drawing.Size(13, 13)
        Me.LB_Wartezeit1.TabIndex = 67
        Me.LB_Wartezeit1.Text = "0"
        '
        'BT_WZ1
        '
        Me.BT_WZ1.Enabled = False
        Me.BT_WZ1.Location = New System.Drawing.Point(284, 30)
        Me.BT_WZ1.Name = "BT_WZ1"
        Me.BT_WZ1.Size = New System.Drawing.Size(52, 23)
        Me.BT_WZ1.TabIndex = 1
        Me.BT_WZ1.Text = "Prog."
        Me.BT_WZ1.UseVisualStyleBackColor = True
        '
        'TB_WZ1
        '
        Me.TB_WZ1.Location = New System.Drawing.Point(7, 15)
        Me.TB_WZ1.Maximum = 249
        Me.TB_WZ1.Minimum = 11
        Me.TB_WZ1.Name = "TB_WZ1"
        Me.TB_WZ1.Size = New System.Drawing.Size(271, 45)
        Me.TB_WZ1.TabIndex = 0
        Me.TB_WZ1.Value = 11
        '
        'GB_WZ2
        '
        Me.GB_WZ2.Controls.Add(Me.LB_Wartezeit2)
        Me.GB_WZ2.Controls.Add(Me.BT_WZ2)
        Me.GB_WZ2.Controls.Add(Me.TB_WZ2)
        Me.GB_WZ2.Enabled = False
        Me.GB_WZ2.Location = New System.Drawing.Point(448, 433)
        Me.GB_WZ2.Name = "GB_WZ2"
        Me.GB_WZ2.Size = New System.Drawing.Size(351, 59)
        Me.GB_WZ2.TabIndex = 67
        Me.GB_WZ2.TabStop = False
        Me.GB_WZ2.Text = "Wartezeit Bahnübergang 2"
        '
        'LB_Wartezeit2
        '
        Me.LB_Wartezeit2.AutoSize = True
        Me.LB_Wartezeit2.Location = New System.Drawing.Point(288, 8)
        Me.LB_Wartezeit2.Name = "LB_Wartezeit2"
        Me.LB_Wartezeit2.Size = New System.Drawing.Size(13, 13)
        Me.LB_Wartezeit2.TabIndex = 73
        Me.LB_Wartezeit2.Text = "0"
        '
        'BT_WZ2
        '
        Me.BT_WZ2.Enabled = False
        Me.BT_WZ2.Location = New System.Drawing.Point(284, 27)
        Me.BT_WZ2.Name = "BT_WZ2"
        Me.BT_WZ2.Size = New System.Drawing.Size(52, 23)
        Me.BT_WZ2.TabIndex = 1
        Me.BT_WZ2.Text = "Prog."
        Me.BT_WZ2.UseVisualStyleBackColor = True
        '
        'TB_WZ2
        '
        Me.TB_WZ2.Location = New System.Drawing.Point(7, 15)
        Me.TB_WZ2.Maximum = 249
        Me.TB_WZ2.Minimum = 11
        Me.TB_WZ2.Name = "TB_WZ2"
        Me.TB_WZ2.Size = New System.Drawing.Size(271, 45)
        Me.TB_WZ2.TabIndex = 0
        Me.TB_WZ2.Value = 11
        '
        'GBox_Blinkfrequenz
        '
        Me.GBox_Blinkfrequenz.Controls.Add(Me.Label_Blinkfrequenz)
        Me.GBox_Blinkfrequenz.Controls.Add(Me.Button_Blinkfrequenz)
        Me.GBox_Blinkfrequenz.Controls.Add(Me.TrackBar_Blinkfrequenz)
        Me.GBox_Blinkfrequenz.Enabled = False
        Me.GBox_Blinkfrequenz.Location = New System.Drawing.Point(448, 297)
        Me.GBox_Blinkfrequenz.Name = "GBox_Blinkfrequenz"
        Me.GBox_Blinkfrequenz.Size = New System.Drawing.Size(351, 59)
        Me.GBox_Blinkfrequenz.TabIndex = 68
        Me.GBox_Blinkfrequenz.TabStop = False
        Me.GBox_Blinkfrequenz.Text = "Blinkfrequenz"
        '
        'Label_Blinkfrequenz
        '
        Me.Label_Blinkfrequenz.AutoSize = True
        Me.Label_Blinkfrequenz.Location = New System.Drawing.Point(288, 11)
        Me.Label_Blinkfrequenz.Name = "Label_Blinkfrequenz"
        Me.Label_Blinkfrequenz.Size = New System.Drawing.Size(13, 13)
        Me.Label_Blinkfrequenz.TabIndex = 66
        Me.Label_Blinkfrequenz.Text = "0"
        '
        'Button_Blinkfrequenz
        '
        Me.Button_Blinkfrequenz.Enabled = False
        Me.Button_Blinkfrequenz.Location = New System.Drawing.Point(284, 30)
        Me.Button_Blinkfrequenz.Name = "Button_Blinkfrequenz"
        Me.Button_Blinkfrequenz.Size = New System.Drawing.Size(52, 23)
        Me.Button_Blinkfrequenz.TabIndex = 1
        Me.Button_Blinkfrequenz.Text = "Prog."
        Me.Button_Blinkfrequenz.UseVisualStyleBackColor = True
        '
        'TrackBar_Blinkfrequenz
        '
        Me.TrackBar_Blinkfrequenz.Location = New System.Drawing.Point(7, 15)
        Me.TrackBar_Blinkfrequenz.Maximum = 245
        Me.TrackBar_Blinkfrequenz.Minimum = 1
        Me.TrackBar_Blinkfrequenz.Name = "TrackBar_Blinkfrequenz"
        Me.TrackBar_Blinkfrequenz.Size = New System.Drawing.Size(271, 45)
        Me.TrackBar_Blinkfrequenz.TabIndex = 0
        Me.TrackBar_Blinkfrequenz.Value = 1
        '
        'GBox_Zeit1
        '
        Me.GBox_Zeit1.Controls.Add(Me.LB_Zeit1)
        Me.GBox_Zeit1.Controls.Add(Me.Button_Zeit1)
        Me.GBox_Zeit1.Controls.Add(Me.TrackBar_Zeit1)
        Me.GBox_Zeit1.Enabled = False
        Me.GBox_Zeit1.Location = New System.Drawing.Point(448, 499)
        Me.GBox_Zeit1.Name = "GBox_Zeit1"
        Me.GBox_Zeit1.Size = New System.Drawing.Size(351, 59)
        Me.GBox_Zeit1.TabIndex = 68
        Me.GBox_Zeit1.TabStop = False
        Me.GBox_Zeit1.Text = "Zeit Kontakt 1"
        '
        'LB_Zeit1
        '
        Me.LB_Zeit1.AutoSize = True
        Me.LB_Zeit1.Location = New System.Drawing.Point(288, 11)
        Me.LB_Zeit1.Name = "LB_Zeit1"
        Me.LB_Zeit1.Size = New System.Drawing.Size(13, 13)
        Me.LB_Zeit1.TabIndex = 74
        Me.LB_Zeit1.Text = "0"
        '
        'Button_Zeit1
        '
        Me.Button_Zeit1.Location = New System.Drawing.Point(284, 29)
        Me.Button_Zeit1.Name = "Button_Zeit1"
        Me.Button_Zeit1.Size = New System.Drawing.Size(52, 23)
        Me.Button_Zeit1.TabIndex = 1
        Me.Button_Zeit1.Text = "Prog."
        Me.Button_Zeit1.UseVisualStyleBackColor = True
        '
        'TrackBar_Zeit1
        '
        Me.TrackBar_Zeit1.Location = New System.Drawing.Point(7, 15)
        Me.TrackBar_Zeit1.Maximum = 254
        Me.TrackBar_Zeit1.Minimum = 1
        Me.TrackBar_Zeit1.Name = "TrackBar_Zeit1"
        Me.TrackBar_Zeit1.Size = New System.Drawing.Size(271, 45)
        Me.TrackBar_Zeit1.TabIndex = 0
        Me.TrackBar_Zeit1.Value = 1
        '
        'GBox_Zeit2
        '
        Me.GBox_Zeit2.Controls.Add(Me.LB_Zeit2)
        Me.GBox_Zeit2.Controls.Add(Me.Button_Zeit2)
        Me.GBox_Zeit2.Controls.Add(Me.TrackBar_Zeit2)
        Me.GBox_Zeit2.Enabled = False
        Me.GBox_Zeit2.Location = New System.Drawing.Point(448, 564)
        Me.GBox_Zeit2.Name = "GBox_Zeit2"
        Me.GBox_Zeit2.Size = New System.Drawing.Size(351, 59)
        Me.GBox_Zeit2.TabIndex = 69
        Me.GBox_Zeit2.TabStop = False
        Me.GBox_Zeit2.Text = "Zeit Kontakt 2"
        '
        'LB_Zeit2
        '
        Me.LB_Zeit2.AutoSize = True
        Me.LB_Zeit2.Location = New System.Drawing.Point(288, 11)
        Me.LB_Zeit2.Name = "LB_Zeit2"
        Me.LB_Zeit2.Size = New System.Drawing.Size(13, 13)
        Me.LB_Zeit2.TabIndex = 74
        Me.LB_Zeit2.Text = "0"
        '
        'Button_Zeit2
        '
        Me.Button_Zeit2.Location = New System.Drawing.Point(284, 29)
        Me.Button_Zeit2.Name = "Button_Zeit2"
        Me.Button_Zeit2.Size = New System.Drawing.Size(52, 23)
        Me.Button_Zeit2.TabIndex = 1
        Me.Button_Zeit2.Text = "Prog."
        Me.Button_Zeit2.UseVisualStyleBackColor = True
        '
        'TrackBar_Zeit2
        '
        Me.TrackBar_Zeit2.Location = New System.Drawing.Point(7, 15)
        Me.TrackBar_Zeit2.Maximum = 254
        Me.TrackBar_Zeit2.Minimum = 1
        Me.TrackBar_Zeit2.Name = "TrackBar_Zeit2"
        Me.TrackBar_Zeit2.Size = New System.Drawing.Size(271, 45)
        Me.TrackBar_Zeit2.TabIndex = 0
        Me.TrackBar_Zeit2.Value = 1
        '
        'GBox_Zeit3
        '
        Me.GBox_Zeit3.Controls.Add(Me.LB_Zeit3)
        Me.GBox_Zeit3.Controls.Add(Me.Button_Zeit3)
        Me.GBox_Zeit3.Controls.Add(Me.TrackBar_Zeit3)
        Me.GBox_Zeit3.Enabled = False
        Me.GBox_Zeit3.Location = New System.Drawing.Point(448, 635)
        Me.GBox_Zeit3.Name = "GBox_Zeit3"
        Me.GBox_Zeit3.Size = New System.Drawing.Size(351, 59)
        Me.GBox_Zeit3.TabIndex = 69
        Me.GBox_Zeit3.TabStop = False
        Me.GBox_Zeit3.Text = "Zeit Kontakt 3"
        '
        'LB_Zeit3
        '
        Me.LB_Zeit3.AutoSize = True
        Me.LB_Zeit3.Location = New System.Drawing.Point(288, 11)
        Me.LB_Zeit3.Name = "LB_Zeit3"
        Me.LB_Zeit3.Size = New System.Drawing.Size(13, 13)
        Me.LB_Zeit3.TabIndex = 75
        Me.LB_Zeit3.Text = "0"
        '
        'Button_Zeit3
        '
        Me.Button_Zeit3.Location = New System.Drawing.Point(284, 29)
        Me.Button_Zeit3.Name = "Button_Zeit3"
        Me.Button_Zeit3.Size = New System.Drawing.Size(52, 23)
        Me.Button_Zeit3.TabIndex = 1
        Me.Button_Zeit3.Text = "Prog."
        Me.Button_Zeit3.UseVisualStyleBackColor = True
        '
        'TrackBar_Zeit3
        '
        Me.TrackBar_Zeit3.Location = New System.Drawing.Point(7, 15)
        Me.TrackBar_Zeit3.Maximum = 254
        Me.TrackBar_Zeit3.Minimum = 1
        Me.TrackBar_Zeit3.Name = "TrackBar_Zeit3"
        Me.TrackBar_Zeit3.Size = New System.Drawing.Size(271, 45)
        Me.TrackBar_Zeit3.TabIndex = 0
        Me.TrackBar_Zeit3.Value = 1
        '
        'BT_Diagnose
        '
        Me.BT_Diagnose.Enabled = False
        Me.BT_Diagnose.Location = New System.Drawing.Point(575, 266)
        Me.BT_Diagnose.Name = "BT_Diagnose"
        Me.BT_Diagnose.Size = New System.Drawing.Size(99, 21)
        Me.BT_Diagnose.TabIndex = 72
        Me.BT_Diagnose.Text = "Diagnose"
        Me.BT_Diagnose.UseVisualStyleBackColor = True
        '
        'PB_Info
        '
        Me.PB_Info.Image = My.Resources.Resources.Info
        Me.PB_Info.Location = New System.Drawing.Point(397, 19)
        Me.PB_Info.Name = "PB_Info"
        Me.PB_Info.Size = New System.Drawing.Size(19, 19)
        Me.PB_Info.TabIndex = 71
        Me.PB_Info.TabStop = False
        '
        'BT_Debug
        '
        Me.BT_Debug.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BT_Debug.Image = My.Resources.Resources.debug_ein
        Me.BT_Debug.Location = New System.Drawing.Point(805, 327)
        Me.BT_Debug.Name = "BT_Debug"
        Me.BT_Debug.Size = New System.Drawing.Size(23, 47)
        Me.BT_Debug.TabIndex = 70
        Me.BT_Debug.UseVisualStyleBackColor = True
        '
        'PB_Uebertragung
        '
        Me.PB_Uebertragung.Location = New System.Drawing.Point(231, 12)
        Me.PB_Uebertragung.Name = "PB_Uebertragung"
        Me.PB_Uebertragung.Size = New System.Drawing.Size(200, 100)
        Me.PB_Uebertragung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_Uebertragung.TabIndex = 44
        Me.PB_Uebertragung.TabStop = False
        Me.PB_Uebertragung.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(692, 266)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 21)
        Me.Button1.TabIndex = 73
        Me.Button1.Text = "Online-Hilfe"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Haupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 700)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BT_Diagnose)
        Me.Controls.Add(Me.PB_Info)
        Me.Controls.Add(Me.BT_Debug)
        Me.Controls.Add(Me.GBox_Zeit3)
        Me.Controls.Add(Me.GBox_Zeit2)
        Me.Controls.Add(Me.GBox_Zeit1)
        Me.Controls.Add(Me.GBox_Blinkfrequenz)
        Me.Controls.Add(Me.GB_WZ2)
        Me.Controls.Add(Me.GB_WZ1)
        Me.Controls.Add(Me.BT_Bild)
        Me.Controls.Add(Me.GroupBox_BA)
        Me.Controls.Add(Me.LB_Betriebsbereit)
        Me.Controls.Add(Me.PB_Uebertragung)
        Me.Controls.Add(Me.BT_Servo)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB_kommunikation)
        Me.Controls.Add(Me.BT_Port)
        Me.Controls.Add(Me.CBComPort)
        Me.MaximumSize = New System.Drawing.Size(1126, 739)
        Me.MinimumSize = New System.Drawing.Size(839, 739)
        Me.Name = "Haupt"
        Me.Text = "Servosteuerung"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar_Speed1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackBar_Speed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TrackBar_Speed3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TrackBar_Speed4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.TrackBar_Speed5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TrackBar_Speed6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_BA.ResumeLayout(False)
        Me.GroupBox_BA.PerformLayout()
        Me.GB_WZ1.ResumeLayout(False)
        Me.GB_WZ1.PerformLayout()
        CType(Me.TB_WZ1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_WZ2.ResumeLayout(False)
        Me.GB_WZ2.PerformLayout()
        CType(Me.TB_WZ2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox_Blinkfrequenz.ResumeLayout(False)
        Me.GBox_Blinkfrequenz.PerformLayout()
        CType(Me.TrackBar_Blinkfrequenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox_Zeit1.ResumeLayout(False)
        Me.GBox_Zeit1.PerformLayout()
        CType(Me.TrackBar_Zeit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox_Zeit2.ResumeLayout(False)
        Me.GBox_Zeit2.PerformLayout()
        CType(Me.TrackBar_Zeit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox_Zeit3.ResumeLayout(False)
        Me.GBox_Zeit3.PerformLayout()
        CType(Me.TrackBar_Zeit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Uebertragung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
