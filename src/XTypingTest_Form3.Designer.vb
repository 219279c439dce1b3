Partial Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XTypingTest_Form3))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.progress_pic = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Next_button = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.count_right_words = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.count_mistakes = New System.Windows.Forms.Label()
        Me.pause_timer = New System.Windows.Forms.CheckBox()
        Me.Type_text_panel = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Result2 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.result2_time_taken = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.result2_typing_language = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.result2_gross_strokes = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.result2_gross_speed = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.result2_net_speed = New System.Windows.Forms.Label()
        Me.result2_net_speed_wpm = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.result2_gross_speed_wpm = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.result2_netspeed_wpm = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.result2_total_words_typed = New System.Windows.Forms.Label()
        Me.result2_right_words_typed = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.result2_mistakes = New System.Windows.Forms.Label()
        Me.result2_sec2_accuracy = New System.Windows.Forms.Label()
        Me.result2_accuracy = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.result2_error_hits = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.result2_passage = New System.Windows.Forms.Label()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.Panel_for_TPL = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.half_mistake_as_full_marks = New System.Windows.Forms.Label()
        Me.gross_error = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.accuracy = New System.Windows.Forms.Label()
        Me.half_mistake_as_full_wpm_dpm = New System.Windows.Forms.Label()
        Me.marks = New System.Windows.Forms.Label()
        Me.fullmistakes_panelties = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.accuracy_method2 = New System.Windows.Forms.Label()
        Me.mistakes_only = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.right_typed_words = New System.Windows.Forms.Label()
        Me.total_typed_words = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.net_speed_wpm = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.gross_speed_wpm = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.netspeedwpm = New System.Windows.Forms.Label()
        Me.netspeeddph = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Gspeedwpm = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GS_NS = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.half_mistake = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.passage = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Typing_language = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.time_taken = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.progress_pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Type_text_panel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox1.Font = New System.Drawing.Font("Raavi", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(21, 34)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(1032, 294)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Font = New System.Drawing.Font("DevLys 010 ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(46, 1201)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(531, 349)
        Me.Panel1.TabIndex = 18
        Me.Panel1.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(1137, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 33)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "00:00"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1205, 198)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(50, 18)
        Me.LinkLabel1.TabIndex = 16
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Pause"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(1107, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Time"
        '
        'progress_pic
        '
        Me.progress_pic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progress_pic.Location = New System.Drawing.Point(1111, 8)
        Me.progress_pic.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.progress_pic.Name = "progress_pic"
        Me.progress_pic.Size = New System.Drawing.Size(133, 127)
        Me.progress_pic.TabIndex = 2
        Me.progress_pic.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Next_button
        '
        Me.Next_button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Next_button.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_button.ForeColor = System.Drawing.Color.DarkBlue
        Me.Next_button.Location = New System.Drawing.Point(1143, 863)
        Me.Next_button.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Next_button.Name = "Next_button"
        Me.Next_button.Size = New System.Drawing.Size(158, 74)
        Me.Next_button.TabIndex = 24
        Me.Next_button.Text = "END"
        Me.Next_button.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1143, 1079)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(158, 117)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 71
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.White
        Me.LinkLabel2.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(1158, 1223)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(143, 24)
        Me.LinkLabel2.TabIndex = 70
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "keypractice.example"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button1.Location = New System.Drawing.Point(1143, 962)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 74)
        Me.Button1.TabIndex = 72
        Me.Button1.Text = "Exit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(970, 1030)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(135, 115)
        Me.Button2.TabIndex = 73
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(19, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 20)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Right Words"
        '
        'count_right_words
        '
        Me.count_right_words.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.count_right_words.AutoSize = True
        Me.count_right_words.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.count_right_words.ForeColor = System.Drawing.Color.Green
        Me.count_right_words.Location = New System.Drawing.Point(132, 31)
        Me.count_right_words.Name = "count_right_words"
        Me.count_right_words.Size = New System.Drawing.Size(67, 20)
        Me.count_right_words.TabIndex = 76
        Me.count_right_words.Text = "RWords"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(19, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Mistakes"
        '
        'count_mistakes
        '
        Me.count_mistakes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.count_mistakes.AutoSize = True
        Me.count_mistakes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.count_mistakes.ForeColor = System.Drawing.Color.Red
        Me.count_mistakes.Location = New System.Drawing.Point(132, 63)
        Me.count_mistakes.Name = "count_mistakes"
        Me.count_mistakes.Size = New System.Drawing.Size(72, 20)
        Me.count_mistakes.TabIndex = 78
        Me.count_mistakes.Text = "Mistakes"
        '
        'pause_timer
        '
        Me.pause_timer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pause_timer.AutoSize = True
        Me.pause_timer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pause_timer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.pause_timer.Location = New System.Drawing.Point(1065, 331)
        Me.pause_timer.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.pause_timer.Name = "pause_timer"
        Me.pause_timer.Size = New System.Drawing.Size(183, 20)
        Me.pause_timer.TabIndex = 79
        Me.pause_timer.Text = "Pause If Idle For 5 Sec"
        Me.pause_timer.UseVisualStyleBackColor = True
        '
        'Type_text_panel
        '
        Me.Type_text_panel.Controls.Add(Me.PictureBox2)
        Me.Type_text_panel.Controls.Add(Me.Label4)
        Me.Type_text_panel.Location = New System.Drawing.Point(30, 698)
        Me.Type_text_panel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Type_text_panel.Name = "Type_text_panel"
        Me.Type_text_panel.Size = New System.Drawing.Size(353, 52)
        Me.Type_text_panel.TabIndex = 80
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.arrow_main
        Me.PictureBox2.Image = My.Resources.Resources.arrow_main
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(28, 11)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(35, 31)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Monospac821 BT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(79, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(259, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Type Your Text Here"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.78364!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.21636!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 235.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 228.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Result2, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label34, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_time_taken, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_typing_language, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label31, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label40, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label47, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label48, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label49, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_gross_strokes, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label51, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_gross_speed, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label53, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_net_speed, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_net_speed_wpm, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label58, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_gross_speed_wpm, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label60, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_netspeed_wpm, 3, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label62, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_total_words_typed, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_right_words_typed, 3, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label65, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label66, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label67, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_mistakes, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_sec2_accuracy, 3, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_accuracy, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label75, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_error_hits, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.result2_passage, 0, 13)
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(2, 56)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(844, 564)
        Me.TableLayoutPanel2.TabIndex = 81
        '
        'Result2
        '
        Me.Result2.AutoSize = True
        Me.Result2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Result2.Location = New System.Drawing.Point(222, 457)
        Me.Result2.Name = "Result2"
        Me.Result2.Size = New System.Drawing.Size(52, 16)
        Me.Result2.TabIndex = 83
        Me.Result2.Text = "Result"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 457)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 16)
        Me.Label34.TabIndex = 82
        Me.Label34.Text = "Result"
        '
        'result2_time_taken
        '
        Me.result2_time_taken.AutoSize = True
        Me.result2_time_taken.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_time_taken.Location = New System.Drawing.Point(617, 42)
        Me.result2_time_taken.Name = "result2_time_taken"
        Me.result2_time_taken.Size = New System.Drawing.Size(69, 16)
        Me.result2_time_taken.TabIndex = 49
        Me.result2_time_taken.Text = "time taken"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(381, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(192, 16)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Test Duration, Time Taken"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label15, 4)
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(836, 40)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Typing Result"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'result2_typing_language
        '
        Me.result2_typing_language.AutoSize = True
        Me.result2_typing_language.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_typing_language.Location = New System.Drawing.Point(222, 42)
        Me.result2_typing_language.Name = "result2_typing_language"
        Me.result2_typing_language.Size = New System.Drawing.Size(117, 16)
        Me.result2_typing_language.TabIndex = 43
        Me.result2_typing_language.Text = "Testing_language"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 16)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Test Language"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label29, 4)
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 407)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(836, 49)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Error Representations: 1. Full Mistakes as WrongWord(Right Word), - Missed, + Ext" & _
            "ra, 2. Half Mistakes as WrongWord{RightWord}"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label31, 4)
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(4, 263)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(836, 46)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Result Calculation Method #2: (Group of Character separated by Blank Space is a Wo" & _
            "rd) (Some state govt. Departments i.e RPSC, uses this rule)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 227)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(122, 18)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Errors, Error Hits"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(381, 151)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(117, 18)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Net Speed[DPH]"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label48, 4)
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(4, 77)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(836, 73)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Result Calculation Method #1: One Word = 5 key strokes  (SSC, CRPF, Almost All Ce" & _
            "ntral govt. departments and some state govt. departments uses this rule. i.e Raj" & _
            ". High Court LDC)  "
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(4, 151)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(193, 18)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Gross Strokes, Net Strokes"
        '
        'result2_gross_strokes
        '
        Me.result2_gross_strokes.AutoSize = True
        Me.result2_gross_strokes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_gross_strokes.Location = New System.Drawing.Point(222, 151)
        Me.result2_gross_strokes.Name = "result2_gross_strokes"
        Me.result2_gross_strokes.Size = New System.Drawing.Size(16, 18)
        Me.result2_gross_strokes.TabIndex = 2
        Me.result2_gross_strokes.Text = "0"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(4, 192)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(142, 18)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "Gross Speed[WPM]"
        '
        'result2_gross_speed
        '
        Me.result2_gross_speed.AutoSize = True
        Me.result2_gross_speed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_gross_speed.Location = New System.Drawing.Point(222, 192)
        Me.result2_gross_speed.Name = "result2_gross_speed"
        Me.result2_gross_speed.Size = New System.Drawing.Size(16, 18)
        Me.result2_gross_speed.TabIndex = 6
        Me.result2_gross_speed.Text = "0"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(381, 192)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(123, 18)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Net Speed[WPM]"
        '
        'result2_net_speed
        '
        Me.result2_net_speed.AutoSize = True
        Me.result2_net_speed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_net_speed.Location = New System.Drawing.Point(617, 151)
        Me.result2_net_speed.Name = "result2_net_speed"
        Me.result2_net_speed.Size = New System.Drawing.Size(16, 18)
        Me.result2_net_speed.TabIndex = 8
        Me.result2_net_speed.Text = "0"
        '
        'result2_net_speed_wpm
        '
        Me.result2_net_speed_wpm.AutoSize = True
        Me.result2_net_speed_wpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_net_speed_wpm.Location = New System.Drawing.Point(617, 192)
        Me.result2_net_speed_wpm.Name = "result2_net_speed_wpm"
        Me.result2_net_speed_wpm.Size = New System.Drawing.Size(16, 18)
        Me.result2_net_speed_wpm.TabIndex = 4
        Me.result2_net_speed_wpm.Text = "0"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(4, 310)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(142, 18)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "Gross Speed[WPM]"
        '
        'result2_gross_speed_wpm
        '
        Me.result2_gross_speed_wpm.AutoSize = True
        Me.result2_gross_speed_wpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_gross_speed_wpm.Location = New System.Drawing.Point(222, 310)
        Me.result2_gross_speed_wpm.Name = "result2_gross_speed_wpm"
        Me.result2_gross_speed_wpm.Size = New System.Drawing.Size(16, 18)
        Me.result2_gross_speed_wpm.TabIndex = 28
        Me.result2_gross_speed_wpm.Text = "0"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(381, 310)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(123, 18)
        Me.Label60.TabIndex = 29
        Me.Label60.Text = "Net Speed[WPM]"
        '
        'result2_netspeed_wpm
        '
        Me.result2_netspeed_wpm.AutoSize = True
        Me.result2_netspeed_wpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_netspeed_wpm.Location = New System.Drawing.Point(617, 310)
        Me.result2_netspeed_wpm.Name = "result2_netspeed_wpm"
        Me.result2_netspeed_wpm.Size = New System.Drawing.Size(16, 18)
        Me.result2_netspeed_wpm.TabIndex = 30
        Me.result2_netspeed_wpm.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(4, 344)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(134, 18)
        Me.Label62.TabIndex = 31
        Me.Label62.Text = "Total Typed Words"
        '
        'result2_total_words_typed
        '
        Me.result2_total_words_typed.AutoSize = True
        Me.result2_total_words_typed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_total_words_typed.Location = New System.Drawing.Point(222, 344)
        Me.result2_total_words_typed.Name = "result2_total_words_typed"
        Me.result2_total_words_typed.Size = New System.Drawing.Size(16, 18)
        Me.result2_total_words_typed.TabIndex = 32
        Me.result2_total_words_typed.Text = "0"
        '
        'result2_right_words_typed
        '
        Me.result2_right_words_typed.AutoSize = True
        Me.result2_right_words_typed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_right_words_typed.Location = New System.Drawing.Point(617, 344)
        Me.result2_right_words_typed.Name = "result2_right_words_typed"
        Me.result2_right_words_typed.Size = New System.Drawing.Size(16, 18)
        Me.result2_right_words_typed.TabIndex = 34
        Me.result2_right_words_typed.Text = "0"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(4, 378)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(68, 18)
        Me.Label65.TabIndex = 35
        Me.Label65.Text = "Mistakes"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(381, 344)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(135, 18)
        Me.Label66.TabIndex = 36
        Me.Label66.Text = "Right Typed Words"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(381, 378)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(69, 18)
        Me.Label67.TabIndex = 33
        Me.Label67.Text = "Accuracy"
        '
        'result2_mistakes
        '
        Me.result2_mistakes.AutoSize = True
        Me.result2_mistakes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_mistakes.Location = New System.Drawing.Point(222, 378)
        Me.result2_mistakes.Name = "result2_mistakes"
        Me.result2_mistakes.Size = New System.Drawing.Size(16, 18)
        Me.result2_mistakes.TabIndex = 37
        Me.result2_mistakes.Text = "0"
        '
        'result2_sec2_accuracy
        '
        Me.result2_sec2_accuracy.AutoSize = True
        Me.result2_sec2_accuracy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_sec2_accuracy.Location = New System.Drawing.Point(617, 378)
        Me.result2_sec2_accuracy.Name = "result2_sec2_accuracy"
        Me.result2_sec2_accuracy.Size = New System.Drawing.Size(16, 18)
        Me.result2_sec2_accuracy.TabIndex = 38
        Me.result2_sec2_accuracy.Text = "0"
        '
        'result2_accuracy
        '
        Me.result2_accuracy.AutoSize = True
        Me.result2_accuracy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_accuracy.Location = New System.Drawing.Point(617, 227)
        Me.result2_accuracy.Name = "result2_accuracy"
        Me.result2_accuracy.Size = New System.Drawing.Size(16, 18)
        Me.result2_accuracy.TabIndex = 15
        Me.result2_accuracy.Text = "0"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(381, 227)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(69, 18)
        Me.Label75.TabIndex = 14
        Me.Label75.Text = "Accuracy"
        '
        'result2_error_hits
        '
        Me.result2_error_hits.AutoSize = True
        Me.result2_error_hits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result2_error_hits.Location = New System.Drawing.Point(222, 227)
        Me.result2_error_hits.Name = "result2_error_hits"
        Me.result2_error_hits.Size = New System.Drawing.Size(16, 18)
        Me.result2_error_hits.TabIndex = 13
        Me.result2_error_hits.Text = "0"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label26, 4)
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 484)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(836, 47)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "TYPED PASSAGE"
        '
        'result2_passage
        '
        Me.result2_passage.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.result2_passage, 4)
        Me.result2_passage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.result2_passage.Location = New System.Drawing.Point(4, 532)
        Me.result2_passage.Name = "result2_passage"
        Me.result2_passage.Size = New System.Drawing.Size(836, 31)
        Me.result2_passage.TabIndex = 85
        Me.result2_passage.Text = "Label9"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox2.Font = New System.Drawing.Font("Raavi", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(21, 350)
        Me.RichTextBox2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(1032, 330)
        Me.RichTextBox2.TabIndex = 83
        Me.RichTextBox2.Text = ""
        '
        'Panel_for_TPL
        '
        Me.Panel_for_TPL.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel_for_TPL.Location = New System.Drawing.Point(191, 3)
        Me.Panel_for_TPL.Name = "Panel_for_TPL"
        Me.Panel_for_TPL.Size = New System.Drawing.Size(32, 33)
        Me.Panel_for_TPL.TabIndex = 84
        Me.Panel_for_TPL.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(1065, 369)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(107, 44)
        Me.Button3.TabIndex = 85
        Me.Button3.Text = "Submit"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.count_right_words)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.count_mistakes)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1057, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(213, 101)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(1183, 369)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(87, 44)
        Me.Button4.TabIndex = 87
        Me.Button4.Text = "Exit"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.ErrorImage = Nothing
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1098, 595)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(130, 66)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 89
        Me.PictureBox3.TabStop = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.White
        Me.LinkLabel3.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(1097, 664)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(143, 24)
        Me.LinkLabel3.TabIndex = 88
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "keypractice.example"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'half_mistake_as_full_marks
        '
        Me.half_mistake_as_full_marks.AutoSize = True
        Me.half_mistake_as_full_marks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.half_mistake_as_full_marks.Location = New System.Drawing.Point(345, 346)
        Me.half_mistake_as_full_marks.Name = "half_mistake_as_full_marks"
        Me.half_mistake_as_full_marks.Size = New System.Drawing.Size(15, 16)
        Me.half_mistake_as_full_marks.TabIndex = 22
        Me.half_mistake_as_full_marks.Text = "0"
        '
        'gross_error
        '
        Me.gross_error.AutoSize = True
        Me.gross_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gross_error.Location = New System.Drawing.Point(345, 220)
        Me.gross_error.Name = "gross_error"
        Me.gross_error.Size = New System.Drawing.Size(15, 16)
        Me.gross_error.TabIndex = 13
        Me.gross_error.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(460, 220)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 16)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Accuracy"
        '
        'accuracy
        '
        Me.accuracy.AutoSize = True
        Me.accuracy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.accuracy.Location = New System.Drawing.Point(706, 220)
        Me.accuracy.Name = "accuracy"
        Me.accuracy.Size = New System.Drawing.Size(15, 16)
        Me.accuracy.TabIndex = 15
        Me.accuracy.Text = "0"
        '
        'half_mistake_as_full_wpm_dpm
        '
        Me.half_mistake_as_full_wpm_dpm.AutoSize = True
        Me.half_mistake_as_full_wpm_dpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.half_mistake_as_full_wpm_dpm.Location = New System.Drawing.Point(345, 377)
        Me.half_mistake_as_full_wpm_dpm.Name = "half_mistake_as_full_wpm_dpm"
        Me.half_mistake_as_full_wpm_dpm.Size = New System.Drawing.Size(15, 16)
        Me.half_mistake_as_full_wpm_dpm.TabIndex = 25
        Me.half_mistake_as_full_wpm_dpm.Text = "0"
        '
        'marks
        '
        Me.marks.AutoSize = True
        Me.marks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.marks.Location = New System.Drawing.Point(345, 250)
        Me.marks.Name = "marks"
        Me.marks.Size = New System.Drawing.Size(15, 16)
        Me.marks.TabIndex = 19
        Me.marks.Text = "0"
        '
        'fullmistakes_panelties
        '
        Me.fullmistakes_panelties.AutoSize = True
        Me.fullmistakes_panelties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fullmistakes_panelties.Location = New System.Drawing.Point(345, 193)
        Me.fullmistakes_panelties.Name = "fullmistakes_panelties"
        Me.fullmistakes_panelties.Size = New System.Drawing.Size(15, 16)
        Me.fullmistakes_panelties.TabIndex = 9
        Me.fullmistakes_panelties.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 193)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(148, 16)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Full Mistakes, Penalties" & Global.Microsoft.VisualBasic.ChrW(9)
        '
        'accuracy_method2
        '
        Me.accuracy_method2.AutoSize = True
        Me.accuracy_method2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.accuracy_method2.Location = New System.Drawing.Point(706, 504)
        Me.accuracy_method2.Name = "accuracy_method2"
        Me.accuracy_method2.Size = New System.Drawing.Size(15, 16)
        Me.accuracy_method2.TabIndex = 38
        Me.accuracy_method2.Text = "0"
        '
        'mistakes_only
        '
        Me.mistakes_only.AutoSize = True
        Me.mistakes_only.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mistakes_only.Location = New System.Drawing.Point(345, 504)
        Me.mistakes_only.Name = "mistakes_only"
        Me.mistakes_only.Size = New System.Drawing.Size(15, 16)
        Me.mistakes_only.TabIndex = 37
        Me.mistakes_only.Text = "0"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(460, 504)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 16)
        Me.Label39.TabIndex = 33
        Me.Label39.Text = "Accuracy"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(460, 475)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(125, 16)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "Right Typed Words"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 504)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(191, 16)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "Mistakes(Full + Half(/2) = Total)"
        '
        'right_typed_words
        '
        Me.right_typed_words.AutoSize = True
        Me.right_typed_words.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.right_typed_words.Location = New System.Drawing.Point(706, 475)
        Me.right_typed_words.Name = "right_typed_words"
        Me.right_typed_words.Size = New System.Drawing.Size(15, 16)
        Me.right_typed_words.TabIndex = 34
        Me.right_typed_words.Text = "0"
        '
        'total_typed_words
        '
        Me.total_typed_words.AutoSize = True
        Me.total_typed_words.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total_typed_words.Location = New System.Drawing.Point(345, 475)
        Me.total_typed_words.Name = "total_typed_words"
        Me.total_typed_words.Size = New System.Drawing.Size(15, 16)
        Me.total_typed_words.TabIndex = 32
        Me.total_typed_words.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(4, 475)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(125, 16)
        Me.Label37.TabIndex = 31
        Me.Label37.Text = "Total Typed Words"
        '
        'net_speed_wpm
        '
        Me.net_speed_wpm.AutoSize = True
        Me.net_speed_wpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.net_speed_wpm.Location = New System.Drawing.Point(706, 448)
        Me.net_speed_wpm.Name = "net_speed_wpm"
        Me.net_speed_wpm.Size = New System.Drawing.Size(15, 16)
        Me.net_speed_wpm.TabIndex = 30
        Me.net_speed_wpm.Text = "0"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(460, 448)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(114, 16)
        Me.Label35.TabIndex = 29
        Me.Label35.Text = "Net Speed[WPM]"
        '
        'gross_speed_wpm
        '
        Me.gross_speed_wpm.AutoSize = True
        Me.gross_speed_wpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gross_speed_wpm.Location = New System.Drawing.Point(345, 448)
        Me.gross_speed_wpm.Name = "gross_speed_wpm"
        Me.gross_speed_wpm.Size = New System.Drawing.Size(15, 16)
        Me.gross_speed_wpm.TabIndex = 28
        Me.gross_speed_wpm.Text = "0"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 448)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(129, 16)
        Me.Label33.TabIndex = 27
        Me.Label33.Text = "Gross Speed[WPM]"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label24, 2)
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(460, 250)
        Me.Label24.Name = "Label24"
        Me.TableLayoutPanel1.SetRowSpan(Me.Label24, 4)
        Me.Label24.Size = New System.Drawing.Size(469, 48)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Marking formula: (20/8000 * NetSpeed DPH) Here NetSpeed DPH = (Net Strokes/Durati" & _
            "on in Minutes * 60). Duration for Raj HC is 10 Min. Hindi or (5 Min. Hindi + 5 M" & _
            "in. English)  "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label28, 2)
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 310)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(449, 35)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "If Half Mistake are treated as full mistakes then"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'netspeedwpm
        '
        Me.netspeedwpm.AutoSize = True
        Me.netspeedwpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.netspeedwpm.Location = New System.Drawing.Point(706, 165)
        Me.netspeedwpm.Name = "netspeedwpm"
        Me.netspeedwpm.Size = New System.Drawing.Size(15, 16)
        Me.netspeedwpm.TabIndex = 4
        Me.netspeedwpm.Text = "0"
        '
        'netspeeddph
        '
        Me.netspeeddph.AutoSize = True
        Me.netspeeddph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.netspeeddph.Location = New System.Drawing.Point(706, 130)
        Me.netspeeddph.Name = "netspeeddph"
        Me.netspeeddph.Size = New System.Drawing.Size(15, 16)
        Me.netspeeddph.TabIndex = 8
        Me.netspeeddph.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(460, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Net Speed[WPM]"
        '
        'Gspeedwpm
        '
        Me.Gspeedwpm.AutoSize = True
        Me.Gspeedwpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gspeedwpm.Location = New System.Drawing.Point(345, 165)
        Me.Gspeedwpm.Name = "Gspeedwpm"
        Me.Gspeedwpm.Size = New System.Drawing.Size(15, 16)
        Me.Gspeedwpm.TabIndex = 6
        Me.Gspeedwpm.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 165)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Gross Speed[WPM]"
        '
        'GS_NS
        '
        Me.GS_NS.AutoSize = True
        Me.GS_NS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GS_NS.Location = New System.Drawing.Point(345, 130)
        Me.GS_NS.Name = "GS_NS"
        Me.GS_NS.Size = New System.Drawing.Size(15, 16)
        Me.GS_NS.TabIndex = 2
        Me.GS_NS.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Gross Strokes, Net Strokes"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 4)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(925, 54)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Result Calculation Method #1: One Word = 5 key strokes  (SSC, CRPF, Almost All Ce" & _
            "ntral govt. departments and some state govt. departments uses this rule. i.e Raj" & _
            ". High Court LDC)  "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(460, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Net Speed[DPH]"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(460, 193)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 16)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Half Mistakes"
        '
        'half_mistake
        '
        Me.half_mistake.AutoSize = True
        Me.half_mistake.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.half_mistake.Location = New System.Drawing.Point(706, 193)
        Me.half_mistake.Name = "half_mistake"
        Me.half_mistake.Size = New System.Drawing.Size(15, 16)
        Me.half_mistake.TabIndex = 11
        Me.half_mistake.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 220)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(275, 16)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Gross Errors(Full+Half(/2)+Penalty), Error Hits"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 250)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(263, 16)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Marks Obtained(Raj. HC LDC Out of 50, 25) "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 377)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(184, 16)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "And Net Speed[WPM], [DPH]"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 346)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(263, 16)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Marks Obtained(Raj. HC LDC Out of 50, 25) "
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label32, 4)
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(4, 406)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(905, 32)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Result Calculation Method #2: (Group of Character separated by Blank Space is a Wo" & _
            "rd) (Some state govt. Departments i.e RPSC, uses this rule)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label45, 4)
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(4, 537)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(901, 16)
        Me.Label45.TabIndex = 39
        Me.Label45.Text = "Error Representations: 1. Full Mistakes as WrongWord(Right Word), - Missed, + Ext" & _
            "ra, 2. Half Mistakes as WrongWord{RightWord}"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label46, 4)
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(4, 572)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(134, 16)
        Me.Label46.TabIndex = 40
        Me.Label46.Text = "TYPED PASSAGE"
        '
        'passage
        '
        Me.passage.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.passage, 4)
        Me.passage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.passage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passage.Location = New System.Drawing.Point(4, 596)
        Me.passage.Name = "passage"
        Me.passage.Size = New System.Drawing.Size(925, 484)
        Me.passage.TabIndex = 41
        Me.passage.Text = "Your Passage"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Test Language"
        '
        'Typing_language
        '
        Me.Typing_language.AutoSize = True
        Me.Typing_language.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Typing_language.Location = New System.Drawing.Point(345, 43)
        Me.Typing_language.Name = "Typing_language"
        Me.Typing_language.Size = New System.Drawing.Size(106, 31)
        Me.Typing_language.TabIndex = 43
        Me.Typing_language.Text = "Testing_language"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label11, 4)
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(925, 41)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Typing Result"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(460, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 16)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Test Duration, Time Taken"
        '
        'time_taken
        '
        Me.time_taken.AutoSize = True
        Me.time_taken.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.time_taken.Location = New System.Drawing.Point(706, 43)
        Me.time_taken.Name = "time_taken"
        Me.time_taken.Size = New System.Drawing.Size(79, 16)
        Me.time_taken.TabIndex = 49
        Me.time_taken.Text = "time taken"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 340.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 245.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 229.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.time_taken, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Typing_language, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.passage, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label46, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label45, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.half_mistake, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GS_NS, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Gspeedwpm, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.netspeeddph, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.netspeedwpm, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.gross_speed_wpm, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.net_speed_wpm, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.total_typed_words, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.right_typed_words, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label41, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label42, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label39, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.mistakes_only, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.accuracy_method2, 3, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.fullmistakes_panelties, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.marks, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.half_mistake_as_full_wpm_dpm, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.accuracy, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.gross_error, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.half_mistake_as_full_marks, 1, 9)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(125, 432)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 18
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 484.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(916, 670)
        Me.TableLayoutPanel1.TabIndex = 74
        '
        'XTypingTest_Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(1276, 694)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel_for_TPL)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.Type_text_panel)
        Me.Controls.Add(Me.pause_timer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Next_button)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.progress_pic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Kruti Dev 021", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "Form3"
        Me.Text = "IxraNix"
        CType(Me.progress_pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Type_text_panel.ResumeLayout(False)
        Me.Type_text_panel.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
