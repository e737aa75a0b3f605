<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Diagnose2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PB_S8 = New System.Windows.Forms.PictureBox()
        Me.PB_S7 = New System.Windows.Forms.PictureBox()
        Me.PB_S6 = New System.Windows.Forms.PictureBox()
        Me.PB_S5 = New System.Windows.Forms.PictureBox()
        Me.PB_S4 = New System.Windows.Forms.PictureBox()
        Me.PB_S3 = New System.Windows.Forms.PictureBox()
        Me.PB_S2 = New System.Windows.Forms.PictureBox()
        Me.PB_S1 = New System.Windows.Forms.PictureBox()
        Me.LB_Zustand1 = New System.Windows.Forms.Label()
        Me.LB_Zustand2 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LB_BÜ2_ = New System.Windows.Forms.Label()
        Me.LB_BÜ1_ = New System.Windows.Forms.Label()
        Me.LB_S1 = New System.Windows.Forms.Label()
        Me.LB_S2 = New System.Windows.Forms.Label()
        Me.LB_S3 = New System.Windows.Forms.Label()
        Me.LB_S4 = New System.Windows.Forms.Label()
        Me.LB_S5 = New System.Windows.Forms.Label()
        Me.LB_S6 = New System.Windows.Forms.Label()
        Me.LB_S7 = New System.Windows.Forms.Label()
        Me.LB_S8 = New System.Windows.Forms.Label()
        CType(Me.PB_S8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(65, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Schalter 1 bis 4 für BÜ 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(339, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Schalter 5 bis 8 für BÜ 2"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PB_S8
        '
        Me.PB_S8.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S8.Location = New System.Drawing.Point(454, 37)
        Me.PB_S8.Name = "PB_S8"
        Me.PB_S8.Size = New System.Drawing.Size(50, 50)
        Me.PB_S8.TabIndex = 8
        Me.PB_S8.TabStop = False
        '
        'PB_S7
        '
        Me.PB_S7.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S7.Location = New System.Drawing.Point(398, 37)
        Me.PB_S7.Name = "PB_S7"
        Me.PB_S7.Size = New System.Drawing.Size(50, 50)
        Me.PB_S7.TabIndex = 7
        Me.PB_S7.TabStop = False
        '
        'PB_S6
        '
        Me.PB_S6.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S6.Location = New System.Drawing.Point(342, 37)
        Me.PB_S6.Name = "PB_S6"
        Me.PB_S6.Size = New System.Drawing.Size(50, 50)
        Me.PB_S6.TabIndex = 6
        Me.PB_S6.TabStop = False
        '
        'PB_S5
        '
        Me.PB_S5.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S5.Location = New System.Drawing.Point(286, 37)
        Me.PB_S5.Name = "PB_S5"
        Me.PB_S5.Size = New System.Drawing.Size(50, 50)
        Me.PB_S5.TabIndex = 5
        Me.PB_S5.TabStop = False
        '
        'PB_S4
        '
        Me.PB_S4.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S4.Location = New System.Drawing.Point(180, 37)
        Me.PB_S4.Name = "PB_S4"
        Me.PB_S4.Size = New System.Drawing.Size(50, 50)
        Me.PB_S4.TabIndex = 4
        Me.PB_S4.TabStop = False
        '
        'PB_S3
        '
        Me.PB_S3.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S3.Location = New System.Drawing.Point(124, 37)
        Me.PB_S3.Name = "PB_S3"
        Me.PB_S3.Size = New System.Drawing.Size(50, 50)
        Me.PB_S3.TabIndex = 3
        Me.PB_S3.TabStop = False
        '
        'PB_S2
        '
        Me.PB_S2.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S2.Location = New System.Drawing.Point(68, 37)
        Me.PB_S2.Name = "PB_S2"
        Me.PB_S2.Size = New System.Drawing.Size(50, 50)
        Me.PB_S2.TabIndex = 2
        Me.PB_S2.TabStop = False
        '
        'PB_S1
        '
        Me.PB_S1.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S1.Location = New System.Drawing.Point(12, 37)
        Me.PB_S1.Name = "PB_S1"
        Me.PB_S1.Size = New System.Drawing.Size(50, 50)
        Me.PB_S1.TabIndex = 1
        Me.PB_S1.TabStop = False
        '
        'LB_Zustand1
        '
        Me.LB_Zustand1.AutoSize = True
        Me.LB_Zustand1.Location = New System.Drawing.Point(12, 143)
        Me.LB_Zustand1.Name = "LB_Zustand1"
        Me.LB_Zustand1.Size = New System.Drawing.Size(25, 13)
        Me.LB_Zustand1.TabIndex = 11
        Me.LB_Zustand1.Text = "???"
        '
        'LB_Zustand2
        '
        Me.LB_Zustand2.AutoSize = True
        Me.LB_Zustand2.Location = New System.Drawing.Point(283, 143)
        Me.LB_Zustand2.Name = "LB_Zustand2"
        Me.LB_Zustand2.Size = New System.Drawing.Size(25, 13)
        Me.LB_Zustand2.TabIndex = 14
        Me.LB_Zustand2.Text = "???"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 183)
        Me.ProgressBar1.Maximum = 1000
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(218, 23)
        Me.ProgressBar1.TabIndex = 16
        Me.ProgressBar1.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(286, 183)
        Me.ProgressBar2.Maximum = 1000
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(218, 23)
        Me.ProgressBar2.TabIndex = 17
        Me.ProgressBar2.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'LB_BÜ2_
        '
        Me.LB_BÜ2_.AutoSize = True
        Me.LB_BÜ2_.Location = New System.Drawing.Point(292, 116)
        Me.LB_BÜ2_.Name = "LB_BÜ2_"
        Me.LB_BÜ2_.Size = New System.Drawing.Size(10, 13)
        Me.LB_BÜ2_.TabIndex = 13
        Me.LB_BÜ2_.Text = " "
        '
        'LB_BÜ1_
        '
        Me.LB_BÜ1_.AutoSize = True
        Me.LB_BÜ1_.Location = New System.Drawing.Point(12, 116)
        Me.LB_BÜ1_.Name = "LB_BÜ1_"
        Me.LB_BÜ1_.Size = New System.Drawing.Size(10, 13)
        Me.LB_BÜ1_.TabIndex = 12
        Me.LB_BÜ1_.Text = " "
        '
        'LB_S1
        '
        Me.LB_S1.AutoSize = True
        Me.LB_S1.Location = New System.Drawing.Point(13, 90)
        Me.LB_S1.Name = "LB_S1"
        Me.LB_S1.Size = New System.Drawing.Size(42, 13)
        Me.LB_S1.TabIndex = 18
        Me.LB_S1.Text = " LB_S1"
        Me.LB_S1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S2
        '
        Me.LB_S2.AutoSize = True
        Me.LB_S2.Location = New System.Drawing.Point(68, 90)
        Me.LB_S2.Name = "LB_S2"
        Me.LB_S2.Size = New System.Drawing.Size(39, 13)
        Me.LB_S2.TabIndex = 19
        Me.LB_S2.Text = "LB_S2"
        Me.LB_S2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S3
        '
        Me.LB_S3.AutoSize = True
        Me.LB_S3.Location = New System.Drawing.Point(125, 90)
        Me.LB_S3.Name = "LB_S3"
        Me.LB_S3.Size = New System.Drawing.Size(39, 13)
        Me.LB_S3.TabIndex = 20
        Me.LB_S3.Text = "LB_S3"
        Me.LB_S3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S4
        '
        Me.LB_S4.AutoSize = True
        Me.LB_S4.Location = New System.Drawing.Point(181, 90)
        Me.LB_S4.Name = "LB_S4"
        Me.LB_S4.Size = New System.Drawing.Size(39, 13)
        Me.LB_S4.TabIndex = 21
        Me.LB_S4.Text = "LB_S4"
        Me.LB_S4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S5
        '
        Me.LB_S5.AutoSize = True
        Me.LB_S5.Location = New System.Drawing.Point(288, 90)
        Me.LB_S5.Name = "LB_S5"
        Me.LB_S5.Size = New System.Drawing.Size(39, 13)
        Me.LB_S5.TabIndex = 22
        Me.LB_S5.Text = "LB_S5"
        Me.LB_S5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S6
        '
        Me.LB_S6.AutoSize = True
        Me.LB_S6.Location = New System.Drawing.Point(343, 90)
        Me.LB_S6.Name = "LB_S6"
        Me.LB_S6.Size = New System.Drawing.Size(39, 13)
        Me.LB_S6.TabIndex = 23
        Me.LB_S6.Text = "LB_S6"
        Me.LB_S6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S7
        '
        Me.LB_S7.AutoSize = True
        Me.LB_S7.Location = New System.Drawing.Point(400, 90)
        Me.LB_S7.Name = "LB_S7"
        Me.LB_S7.Size = New System.Drawing.Size(42, 13)
        Me.LB_S7.TabIndex = 24
        Me.LB_S7.Text = " LB_S7"
        Me.LB_S7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_S8
        '
        Me.LB_S8.AutoSize = True
        Me.LB_S8.Location = New System.Drawing.Point(454, 90)
        Me.LB_S8.Name = "LB_S8"
        Me.LB_S8.Size = New System.Drawing.Size(42, 13)
        Me.LB_S8.TabIndex = 25
        Me.LB_S8.Text = " LB_S8"
        Me.LB_S8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Diagnose2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 234)
        Me.Controls.Add(Me.LB_S8)
        Me.Controls.Add(Me.LB_S7)
        Me.Controls.Add(Me.LB_S6)
        Me.Controls.Add(Me.LB_S5)
        Me.Controls.Add(Me.LB_S4)
        Me.Controls.Add(Me.LB_S3)
        Me.Controls.Add(Me.LB_S2)
        Me.Controls.Add(Me.LB_S1)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.LB_Zustand2)
        Me.Controls.Add(Me.LB_BÜ2_)
        Me.Controls.Add(Me.LB_BÜ1_)
        Me.Controls.Add(Me.LB_Zustand1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PB_S8)
        Me.Controls.Add(Me.PB_S7)
        Me.Controls.Add(Me.PB_S6)
        Me.Controls.Add(Me.PB_S5)
        Me.Controls.Add(Me.PB_S4)
        Me.Controls.Add(Me.PB_S3)
        Me.Controls.Add(Me.PB_S2)
        Me.Controls.Add(Me.PB_S1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(503, 135)
        Me.Name = "Diagnose2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagnose2"
        CType(Me.PB_S8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_S1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PB_S1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S3 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S4 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S5 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S6 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S7 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_S8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LB_Zustand1 As System.Windows.Forms.Label
    Friend WithEvents LB_Zustand2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents LB_BÜ2_ As System.Windows.Forms.Label
    Friend WithEvents LB_BÜ1_ As System.Windows.Forms.Label
    Friend WithEvents LB_S1 As System.Windows.Forms.Label
    Friend WithEvents LB_S2 As System.Windows.Forms.Label
    Friend WithEvents LB_S3 As System.Windows.Forms.Label
    Friend WithEvents LB_S4 As System.Windows.Forms.Label
    Friend WithEvents LB_S5 As System.Windows.Forms.Label
    Friend WithEvents LB_S6 As System.Windows.Forms.Label
    Friend WithEvents LB_S7 As System.Windows.Forms.Label
    Friend WithEvents LB_S8 As System.Windows.Forms.Label
End Class
