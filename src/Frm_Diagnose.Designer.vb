<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Diagnose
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PB_S6 = New System.Windows.Forms.PictureBox()
        Me.PB_S5 = New System.Windows.Forms.PictureBox()
        Me.PB_S4 = New System.Windows.Forms.PictureBox()
        Me.PB_S3 = New System.Windows.Forms.PictureBox()
        Me.PB_S2 = New System.Windows.Forms.PictureBox()
        Me.PB_S1 = New System.Windows.Forms.PictureBox()
        CType(Me.PB_S6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_S1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(153, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Schalter"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(86, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(138, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(198, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(253, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "5"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(308, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "6"
        '
        'PB_S6
        '
        Me.PB_S6.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S6.Location = New System.Drawing.Point(292, 45)
        Me.PB_S6.Name = "PB_S6"
        Me.PB_S6.Size = New System.Drawing.Size(50, 50)
        Me.PB_S6.TabIndex = 5
        Me.PB_S6.TabStop = False
        '
        'PB_S5
        '
        Me.PB_S5.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S5.Location = New System.Drawing.Point(236, 45)
        Me.PB_S5.Name = "PB_S5"
        Me.PB_S5.Size = New System.Drawing.Size(50, 50)
        Me.PB_S5.TabIndex = 4
        Me.PB_S5.TabStop = False
        '
        'PB_S4
        '
        Me.PB_S4.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S4.Location = New System.Drawing.Point(180, 45)
        Me.PB_S4.Name = "PB_S4"
        Me.PB_S4.Size = New System.Drawing.Size(50, 50)
        Me.PB_S4.TabIndex = 3
        Me.PB_S4.TabStop = False
        '
        'PB_S3
        '
        Me.PB_S3.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S3.Location = New System.Drawing.Point(124, 45)
        Me.PB_S3.Name = "PB_S3"
        Me.PB_S3.Size = New System.Drawing.Size(50, 50)
        Me.PB_S3.TabIndex = 2
        Me.PB_S3.TabStop = False
        '
        'PB_S2
        '
        Me.PB_S2.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S2.Location = New System.Drawing.Point(68, 45)
        Me.PB_S2.Name = "PB_S2"
        Me.PB_S2.Size = New System.Drawing.Size(50, 50)
        Me.PB_S2.TabIndex = 1
        Me.PB_S2.TabStop = False
        '
        'PB_S1
        '
        Me.PB_S1.Image = My.Resources.Resources.schalter_neutral
        Me.PB_S1.Location = New System.Drawing.Point(12, 45)
        Me.PB_S1.Name = "PB_S1"
        Me.PB_S1.Size = New System.Drawing.Size(50, 50)
        Me.PB_S1.TabIndex = 0
        Me.PB_S1.TabStop = False
        '
        'Frm_Diagnose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 125)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PB_S6)
        Me.Controls.Add(Me.PB_S5)
        Me.Controls.Add(Me.PB_S4)
        Me.Controls.Add(Me.PB_S3)
        Me.Controls.Add(Me.PB_S2)
        Me.Controls.Add(Me.PB_S1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(363, 152)
        Me.MinimizeBox = False
        Me.Name = "Frm_Diagnose"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagnose"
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
