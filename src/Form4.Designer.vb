<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.dadpanel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.user_name_label = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.exam3 = New System.Windows.Forms.RadioButton()
        Me.exam2 = New System.Windows.Forms.RadioButton()
        Me.exam1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.exam_desc = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.panel_for_tlp = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 37)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Typing Test Software"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(307, 17)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(120, 20)
        Me.LinkLabel2.TabIndex = 0
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "LetterDesk.example"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'dadpanel1
        '
        Me.dadpanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dadpanel1.BackColor = System.Drawing.Color.Transparent
        Me.dadpanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dadpanel1.Location = New System.Drawing.Point(12, 105)
        Me.dadpanel1.Name = "dadpanel1"
        Me.dadpanel1.Size = New System.Drawing.Size(112, 718)
        Me.dadpanel1.TabIndex = 54
        Me.dadpanel1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(790, 40)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Language"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton6.Location = New System.Drawing.Point(514, 14)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(126, 20)
        Me.RadioButton6.TabIndex = 79
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Punjabi Asees"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton4.Location = New System.Drawing.Point(643, 14)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(123, 20)
        Me.RadioButton4.TabIndex = 78
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Punjabi Raavi"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton2.Location = New System.Drawing.Point(422, 14)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(77, 20)
        Me.RadioButton2.TabIndex = 75
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "English"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton5.Location = New System.Drawing.Point(306, 14)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(96, 20)
        Me.RadioButton5.TabIndex = 76
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Hindi Kruti"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton3.Location = New System.Drawing.Point(120, 14)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(171, 20)
        Me.RadioButton3.TabIndex = 77
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Hindi Mangal Inscript"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.MediumBlue
        Me.RadioButton1.Location = New System.Drawing.Point(8, 14)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(94, 20)
        Me.RadioButton1.TabIndex = 74
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Hindi Gail"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'user_name_label
        '
        Me.user_name_label.AutoSize = True
        Me.user_name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.user_name_label.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.user_name_label.Location = New System.Drawing.Point(462, 23)
        Me.user_name_label.Name = "user_name_label"
        Me.user_name_label.Size = New System.Drawing.Size(48, 18)
        Me.user_name_label.TabIndex = 79
        Me.user_name_label.Text = "<><>"
        Me.user_name_label.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.exam3)
        Me.GroupBox2.Controls.Add(Me.exam2)
        Me.GroupBox2.Controls.Add(Me.exam1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(20, 429)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(190, 142)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Exam"
        Me.GroupBox2.Visible = False
        '
        'exam3
        '
        Me.exam3.AutoSize = True
        Me.exam3.ForeColor = System.Drawing.Color.DarkBlue
        Me.exam3.Location = New System.Drawing.Point(19, 76)
        Me.exam3.Name = "exam3"
        Me.exam3.Size = New System.Drawing.Size(104, 20)
        Me.exam3.TabIndex = 76
        Me.exam3.TabStop = True
        Me.exam3.Text = "SSC. Steno"
        Me.exam3.UseVisualStyleBackColor = True
        Me.exam3.Visible = False
        '
        'exam2
        '
        Me.exam2.AutoSize = True
        Me.exam2.ForeColor = System.Drawing.Color.DarkBlue
        Me.exam2.Location = New System.Drawing.Point(19, 50)
        Me.exam2.Name = "exam2"
        Me.exam2.Size = New System.Drawing.Size(159, 20)
        Me.exam2.TabIndex = 75
        Me.exam2.TabStop = True
        Me.exam2.Text = "Raj High Court LDC"
        Me.exam2.UseVisualStyleBackColor = True
        Me.exam2.Visible = False
        '
        'exam1
        '
        Me.exam1.AutoSize = True
        Me.exam1.ForeColor = System.Drawing.Color.DarkBlue
        Me.exam1.Location = New System.Drawing.Point(19, 24)
        Me.exam1.Name = "exam1"
        Me.exam1.Size = New System.Drawing.Size(109, 20)
        Me.exam1.TabIndex = 74
        Me.exam1.TabStop = True
        Me.exam1.Text = "Most Exams"
        Me.exam1.UseVisualStyleBackColor = True
        Me.exam1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.exam_desc)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(223, 429)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(487, 142)
        Me.GroupBox3.TabIndex = 78
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Description"
        Me.GroupBox3.Visible = False
        '
        'exam_desc
        '
        Me.exam_desc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.exam_desc.ForeColor = System.Drawing.Color.DarkBlue
        Me.exam_desc.Location = New System.Drawing.Point(3, 18)
        Me.exam_desc.Name = "exam_desc"
        Me.exam_desc.Size = New System.Drawing.Size(481, 121)
        Me.exam_desc.TabIndex = 0
        Me.exam_desc.Text = "exam_desc"
        Me.exam_desc.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(20, 577)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(722, 11)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 80
        Me.ProgressBar1.Visible = False
        '
        'panel_for_tlp
        '
        Me.panel_for_tlp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panel_for_tlp.BackColor = System.Drawing.Color.Transparent
        Me.panel_for_tlp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_for_tlp.Location = New System.Drawing.Point(497, 94)
        Me.panel_for_tlp.Name = "panel_for_tlp"
        Me.panel_for_tlp.Size = New System.Drawing.Size(111, 718)
        Me.panel_for_tlp.TabIndex = 55
        Me.panel_for_tlp.Visible = False
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1060, 733)
        Me.Controls.Add(Me.panel_for_tlp)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.user_name_label)
        Me.Controls.Add(Me.dadpanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form4"
        Me.Text = "IxraNix"
        Me.TransparencyKey = System.Drawing.Color.Gray
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dadpanel1 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents user_name_label As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents exam2 As System.Windows.Forms.RadioButton
    Friend WithEvents exam1 As System.Windows.Forms.RadioButton
    Friend WithEvents exam3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents exam_desc As System.Windows.Forms.Label
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents panel_for_tlp As System.Windows.Forms.Panel

End Class
