''' <summary>
''' Shows the main lesson screen. A grid lists the lessons for the chosen keyboard language, and
''' each row has Edit and Run buttons that swap the screen's controls for a borderless child form
''' docked in dadpanel1. The language radio buttons set the shared global_language_type, switch the
''' thread's input language and rebuild the grid, so the displayed text and later lesson loads all
''' read that one value. Each Run creates a fresh XTypingTest_Form3 and each Edit a fresh Form1,
''' both sized to this form and kept in step by resize_function on every resize. Closing asks for
''' confirmation while frm3.Timer2 is running, and disposal switches input back to the en-US
''' culture, closes the database and ends the application.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' Holds the current typing-test child. It is replaced by a new instance on each run, and its
    ''' Timer2 decides whether closing this form needs confirmation.
    ''' </summary>
    Dim frm3 As New XTypingTest_Form3
    ''' <summary>
    ''' The login child, recreated each time load_user_login_window shows it.
    ''' </summary>
    Dim frm2 As New Candidate_and_belt_number
    Dim cmycustomcolors As Color
    Public tabcontrol1 As New System.Windows.Forms.TabControl
    Dim tab_buttons_panel As New Panel
    Public dgv As New DataGridView
    Dim pic_check As PictureBox
    Dim cp As Panel
    Dim global_picture_notice As Image
    Dim tagcode As Double
    Dim lesson_number As Integer
    Dim resize_first_time As Boolean = False
    ''' <summary>
    ''' Created at construction so that resize_function has a form to size before any edit opens.
    ''' Each edit then replaces it.
    ''' </summary>
    Dim frm1 As New Form1
    Dim panel_for_table As New Panel
    Dim panel_for_hiding_tablelayout As Panel
    Dim hindiInput As InputLanguage
    ''' <summary>
    ''' Holds the last installed input language whose layout name contains "English", because the
    ''' loop in Form4_Load has no Exit For. It stays Nothing when nothing matches.
    ''' </summary>
    Dim EnglishInput As InputLanguage
    Dim punjabiInput As InputLanguage
    ''' <summary>
    ''' Each handler calls this with a layout id and KLF_SUBSTITUTE_OK, and then sets the matching
    ''' culture.
    ''' </summary>
    Private Declare Function LoadKeyboardLayout Lib "user32.dll" Alias "LoadKeyboardLayoutA" (ByVal pwszKLID As String, ByVal flags As Integer) As Integer

    Dim global_language_selected As String
    ''' <summary>
    ''' Whenever this form loses activation, the thread's input language goes back to EnglishInput,
    ''' whatever Indic layout a radio button had chosen.
    ''' </summary>
    Private Sub Form4_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        InputLanguage.CurrentInputLanguage = EnglishInput
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order. The shared language is reset to english and input to the
    ''' en-US culture before the database is closed and the application exits, so it ends with
    ''' English input active.
    ''' </summary>
    Private Sub Form4_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        global_language_type = "english"
        LoadKeyboardLayout("00000409", KLF_SUBSTITUTE_OK)
        Dim myculture As New Globalization.CultureInfo("en-US")
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)
        close_database()
        Application.Exit()
    End Sub
    Private Sub Form4_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing raises Form4_Disposed, which performs the language reset and database close
        ' before Application.Exit is reached here.
        Dispose()
        Application.Exit()

    End Sub
    ''' <summary>
    ''' Confirmation applies only while frm3.Timer2 is enabled, and both answers cancel the close.
    ''' No lets the test continue. Yes keeps the window open and has frm3 run load_result. With the
    ''' timer stopped, the close goes ahead without asking.
    ''' </summary>
    Private Sub Form4_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frm3.Timer2.Enabled = True Then
            Dim result As DialogResult
            result = System.Windows.Forms.MessageBox.Show("Do you really want to stop and submit exam in between ! ", "caption", System.Windows.Forms.MessageBoxButtons.YesNo)
            If (result = System.Windows.Forms.DialogResult.No) Then
                e.Cancel = True

            ElseIf (result = System.Windows.Forms.DialogResult.Yes) Then
                e.Cancel = True
                frm3.load_result()
            End If

        End If

    End Sub
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The database is opened before any grid is filled, and close_database in Form4_Disposed
        ' pairs with this call.
        connect_database()
        panel_for_tlp.BringToFront()
        resize_first_time = True
        ' Fonts are loaded before the grid is built, since the grid's Lesson column can take its
        ' font from pfc for kurti and asees.
        load_fonts()
        cmycustomcolors = skincolor
        tabcontrol1.Visible = False
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        LinkLabel2.BringToFront()
        dadpanel1.Visible = False
        Label1.BringToFront()
        GroupBox1.BringToFront()
        LinkLabel2.BringToFront()
        user_name_label.Visible = True
        If trial_version = True Then
            user_name_label.Text = "Trial Version !! "
        Else
            user_name_label.Text = "Registered Version !!! "
        End If
        ' Builds 20 rows for whatever global_language_type held before this load and attaches the
        ' CellClick handlers. The refresh further down replaces those rows with 55 rows for gail.
        create_lessons_datagridview()
        ' If RadioButton1 was not already checked, this raises RadioButton1_CheckedChanged, which
        ' also sets gail and rebuilds the grid.
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        Me.Focus()
        ' KeyPreview lets this form see key events before the focused child control does.
        Me.KeyPreview = True
        Me.Select()
        ' Setting Checked in code raises CheckedChanged, not Click, so Radios_Click does not run
        ' here. The exam1 description is therefore written directly on the next lines.
        exam1.Checked = True
        exam1.Visible = False
        exam_desc.Text = "Matter to type is given on upper half part of screen. Word to type is highlighted. Back space is allowed till current word. Wrong typed word makes bold. So user can identify such mistakes. One or more word afterwards the highlighted word can be skipped if needed skipped word will not added as mistakes."


        ' gail is the startup language. It is set after the controls so the refresh below loads
        ' gail lessons.
        global_language_type = "gail"

        For x As Integer = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            If (InputLanguage.InstalledInputLanguages(x).LayoutName.Contains("English")) Then EnglishInput = InputLanguage.InstalledInputLanguages(x)
        Next
        ' Rebuilds the grid for gail. This holds even when the radio-button event above has
        ' already done so.
        refresh_datagridview(global_language_type)
        dgv.Refresh()
        dgv.BringToFront()
        candidate_name = "Guru"
        ' The candidate fields receive fixed values on every load, overwriting any earlier ones.
        belt_number = "123"
    End Sub
    ''' <summary>
    ''' Maps a Tag of 1 to 4 onto tab index 0 to 3, so Tag 3 selects index 2. Any other Tag leaves
    ''' the selection unchanged. The LinkLabels from create_tab_buttons pass the cast because
    ''' LinkLabel derives from Label.
    ''' </summary>
    Sub tab_click(sender As Object, e As EventArgs)
        Dim go_to As Label = CType(sender, Label)
        For a = 1 To 4
            If go_to.Tag = a Then
                tabcontrol1.SelectedIndex = a - 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Colors only labels tagged 1 to 4, using Coral, and tab_leave below sets them back to Black.
    ''' </summary>
    Sub tab_hover(sender As Object, e As EventArgs)
        Dim go_to As LinkLabel = CType(sender, LinkLabel)
        For a = 1 To 4
            If go_to.Tag = a Then
                go_to.LinkColor = Color.Coral
            End If
        Next
    End Sub
    Sub tab_leave(sender As Object, e As EventArgs)
        Dim go_to As LinkLabel = CType(sender, LinkLabel)
        For a = 1 To 4
            If go_to.Tag = a Then
                go_to.LinkColor = Color.Black
            End If
        Next
    End Sub
    ''' <summary>
    ''' An even Tag steps back and an odd Tag steps forward. Backward stops at index 0: Tag 2 at
    ''' index 0 stays at 0, and Tag 3 at index 1 moves to 2. The Tag is an Object, so Mod is
    ''' late-bound and needs a numeric Tag.
    ''' </summary>
    Sub page_button_click(sender As Object, e As EventArgs)
        Dim l As Button = CType(sender, Button)
        If l.Tag Mod 2 = 0 Then
            If tabcontrol1.SelectedIndex > 0 Then
                tabcontrol1.SelectedIndex = tabcontrol1.SelectedIndex - 1
            Else
                tabcontrol1.SelectedIndex = 0
            End If
        Else
            tabcontrol1.SelectedIndex = tabcontrol1.SelectedIndex + 1
        End If
    End Sub
    ''' <summary>
    ''' Works like page_button_click, and also highlights a panel on the target page.
    ''' </summary>
    Sub picbox_click(sender As Object, e As EventArgs)
        Dim l As PictureBox = CType(sender, PictureBox)
        If l.Tag Mod 2 = 0 Then
            If tabcontrol1.SelectedIndex > 0 Then
                tabcontrol1.SelectedIndex = tabcontrol1.SelectedIndex - 1
                Select_First_Panel_Next_lesson(tabcontrol1.SelectedIndex)
            Else
                tabcontrol1.SelectedIndex = 0
                Select_First_Panel_Next_lesson(tabcontrol1.SelectedIndex)
            End If
        Else
            tabcontrol1.SelectedIndex = tabcontrol1.SelectedIndex + 1
            Select_First_Panel_Next_lesson(tabcontrol1.SelectedIndex)
        End If
    End Sub
    Sub active_course()
    End Sub
    ''' <summary>
    ''' Gives LinkLabel2 the skin color and disables it, so the current section's link can't be
    ''' clicked again.
    ''' </summary>
    Sub active_information()
        LinkLabel2.BackColor = skincolor
        LinkLabel2.Enabled = False
    End Sub
    Sub update_lesson_status_pics()
    End Sub
    ''' <summary>
    ''' Uses the same embedding steps as the lesson handlers. The main controls are hidden, and a
    ''' new Candidate_and_belt_number is made a borderless, non-top-level child sized to this form.
    ''' TopLevel must be False before Parent is set, because WinForms will not place a top-level
    ''' form inside a panel.
    ''' </summary>
    Sub load_user_login_window()
        hide_main_form_contorls()
        frm2 = New Candidate_and_belt_number
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Visible = True
        dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm2.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm2.TopLevel = False
        frm2.TopMost = True
        frm2.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frm2.Parent = dadpanel1
        ' Sets the shared flag before Show, so code run while the login form shows already sees it
        ' as active.
        form2_active = True
        frm2.Show()
        frm2.KeyPreview = True
        frm2.BringToFront()

        dadpanel1.Controls.Add(frm2)
    End Sub
    ''' <summary>
    ''' Hides everything a docked child form would overlap. GroupBox2 and GroupBox3 are hidden here
    ''' and are also left hidden by show_main_form_contorls.
    ''' </summary>
    Sub hide_main_form_contorls()
        Label1.Visible = False
        GroupBox1.Visible = False
        LinkLabel2.Visible = False
        user_name_label.Visible = False
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        dgv.Visible = False
    End Sub
    ''' <summary>
    ''' Restores the main screen and re-checks the radio button for global_language_type. Checking
    ''' it raises CheckedChanged only when it was not already checked, so the grid is rebuilt only
    ''' on a real change. A language not listed leaves the buttons as they were.
    ''' </summary>
    Sub show_main_form_contorls()
        Label1.Visible = True
        user_name_label.Visible = True
        GroupBox1.Visible = True
        LinkLabel2.Visible = True
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        dgv.Visible = True
        If global_language_type = "raavi" Then
            RadioButton4.Checked = True
        ElseIf global_language_type = "gail" Then
            RadioButton1.Checked = True
        ElseIf global_language_type = "english" Then
            RadioButton2.Checked = True
        ElseIf global_language_type = "kurti" Then
            RadioButton5.Checked = True
        ElseIf global_language_type = "inscript" Then
            RadioButton3.Checked = True
        ElseIf global_language_type = "asees" Then
            RadioButton6.Checked = True
        End If

    End Sub
    Private Sub Label16_Click(sender As System.Object, e As System.EventArgs)
        ' Stores 1100 in the shared time_given_seconds, then shows the overlay panel full size at
        ' the form's origin.
        time_given_seconds = 1100
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Visible = True
        dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        dadpanel1.Top = 0
        dadpanel1.Left = 0
    End Sub
    Private Sub Form4_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Every resize passes this form's outer size down to the child forms and the overlay
        ' panel.
        resize_function()
    End Sub
    ''' <summary>
    ''' Builds four LinkLabels tagged and labelled 1 to 4 in a transparent panel. ct grows by 20
    ''' before each placement, so the x positions are 30, 50, 70 and 90, with 20-pixel widths placed
    ''' edge to edge.
    ''' </summary>
    Sub create_tab_buttons()
        tab_buttons_panel.BackColor = Color.White
        tab_buttons_panel.Location = New System.Drawing.Point(11, 100)
        tab_buttons_panel.Size = New System.Drawing.Size(400, 40)
        tab_buttons_panel.BringToFront()
        tab_buttons_panel.BackColor = Color.Transparent
        Me.Controls.Add(tab_buttons_panel)
        Dim ct As Integer = 10
        For x = 0 To 3
            Dim ctr As LinkLabel = New LinkLabel()
            tab_buttons_panel.Controls.Add(ctr)
            ctr.Font = New Font("arial", 12)

            ctr.Text = x + 1
            ctr.Tag = x + 1
            ct = ct + 20
            ctr.Location = New System.Drawing.Point(ct, 10)
            ctr.Size = New System.Drawing.Size(20, 20)

            ' Each label gets click, hover and leave handlers. The tab_* methods treat only Tags 1
            ' to 4 as valid.
            AddHandler ctr.Click, AddressOf tab_click
            AddHandler ctr.MouseHover, AddressOf tab_hover
            AddHandler ctr.MouseLeave, AddressOf tab_leave
        Next
        Me.Refresh()
        tab_buttons_panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Sizes all three child forms and dadpanel1 to this form. frm1 and frm3 are created with the
    ''' form, so these assignments always have an instance, even before any lesson has been opened.
    ''' </summary>
    Sub resize_function()
        frm1.Width = Me.Width
        frm1.Height = Me.Height
        frm3.Width = Me.Width
        frm3.Height = Me.Height
        dadpanel1.Width = Me.Width
        dadpanel1.Height = Me.Height
    End Sub

    ''' <summary>
    ''' The clicked label's Tag, converted with CInt, becomes the shared lesson id before the lesson
    ''' text is loaded.
    ''' </summary>
    Sub lab_lesson(sender As Object, e As EventArgs)
        Dim m_lab As Label = DirectCast(sender, Label)
        global_lesson_id = CInt(m_lab.Tag)
        hide_main_form_contorls()
        ' A new test form is made for each lesson, so no state carries over from a previous run.
        frm3 = New XTypingTest_Form3
        ' The main controls are already hidden at this point, so an empty lesson shows them again.
        If load_lesson_data(global_lesson_id, global_language_type) = "" Then
            show_main_form_contorls()
        Else
            dadpanel1.Dock = DockStyle.Fill
            dadpanel1.Visible = True
            dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.TopLevel = False
            frm3.TopMost = True
            frm3.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frm3.Parent = dadpanel1
            form3_active = True
            frm3.Show()
            frm3.KeyPreview = True
            frm3.BringToFront()
            dadpanel1.Controls.Add(frm3)
        End If
    End Sub
    ''' <summary>
    ''' The button's Tag is the lesson id. global_lesson and current_lesson both take their value
    ''' from tagcode.
    ''' </summary>
    Sub practise_lesson_edit(sender As Object, e As EventArgs)
        hide_main_form_contorls()
        frm1 = New Form1
        Dim b_btn As Button = DirectCast(sender, Button)
        global_lesson_id = CInt(b_btn.Tag)
        global_lesson = tagcode
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Visible = True
        dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm1.TopLevel = False
        frm1.TopMost = True
        frm1.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frm1.Parent = dadpanel1
        form1_active = True
        frm1.Show()
        frm1.KeyPreview = True
        current_lesson = tagcode
        frm1.BringToFront()
        dadpanel1.Controls.Add(frm1)

    End Sub
    ''' <summary>
    ''' Disposes the previous test form first. Lessons that Count_words rates at one word or fewer
    ''' are rejected: a one-word lesson shows "Not enough data" and leaves the main screen
    ''' untouched.
    ''' </summary>
    Sub practise_lesson_run(sender As Object, e As EventArgs)
        frm3.Dispose()
        Dim b_btn As Button = DirectCast(sender, Button)
        global_lesson_id = CInt(b_btn.Tag)
        ' load_lesson_data is called once here for the word count and again below for the
        ' emptiness check.
        If Count_words(load_lesson_data(global_lesson_id, global_language_type)) <= 1 Then
            MsgBox("Not enough data")
            Exit Sub
        End If
        hide_main_form_contorls()

        frm3 = New XTypingTest_Form3
        If load_lesson_data(global_lesson_id, global_language_type) = "" Then
        Else
            dadpanel1.Dock = DockStyle.Fill
            dadpanel1.Visible = True
            dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.TopLevel = False
            frm3.TopMost = True
            frm3.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frm3.Parent = dadpanel1
            form3_active = True
            frm3.Show()
            frm3.KeyPreview = True
            frm3.BringToFront()
            dadpanel1.Controls.Add(frm3)
        End If

    End Sub
    ''' <summary>
    ''' The grid version of practise_lesson_run. It receives the lesson id from the Run cell's Tag
    ''' through dgv_CellClick instead of reading a button.
    ''' </summary>
    Sub practise_lesson_run_datagridview(ByVal thisbutton As Integer)


        global_lesson_id = thisbutton
        If Count_words(load_lesson_data(global_lesson_id, global_language_type)) <= 1 Then
            MsgBox("Not enough data")
            Exit Sub
        End If
        hide_main_form_contorls()

        frm3 = New XTypingTest_Form3
        If load_lesson_data(global_lesson_id, global_language_type) = "" Then
        Else
            dadpanel1.Dock = DockStyle.Fill
            dadpanel1.Visible = True
            dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frm3.TopLevel = False
            frm3.TopMost = True
            frm3.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frm3.Parent = dadpanel1
            form3_active = True
            frm3.Show()
            frm3.KeyPreview = True
            frm3.BringToFront()
            dadpanel1.Controls.Add(frm3)
        End If

    End Sub

    Private Sub cancel_pic_Click(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub
    Private Sub RectangleShape1_Click(sender As Object, e As EventArgs)
        active_course()
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' In the trial version this link only shows a message. Otherwise it marks the information
        ' link as current and hides tabcontrol1.
        If trial_version = True Then
            MsgBox("This is Trial Version")
        Else
            active_information()
            tabcontrol1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Makes two passes over the tab pages. The first clears every panel's background image, and
    ''' the second gives panels whose Tag equals lesson_code a transparent back color and stretch
    ''' layout, calling wait(500) once per match. Only direct child panels of each page are visited,
    ''' not nested ones.
    ''' </summary>
    Sub panel_select_by_lessson(ByVal lesson_code As Double)
        For a = 0 To tabcontrol1.TabPages.Count - 1
            For Each current_panel As Panel In tabcontrol1.TabPages(a).Controls.OfType(Of Panel)()
                current_panel.BackgroundImage = Nothing
            Next
        Next
        For a = 0 To tabcontrol1.TabPages.Count - 1
            For Each current_panel As Panel In tabcontrol1.TabPages(a).Controls.OfType(Of Panel)()
                If current_panel.Tag = lesson_code Then
                    current_panel.BackColor = Color.Transparent
                    current_panel.BackgroundImageLayout = ImageLayout.Stretch
                    wait(500)
                End If
            Next
        Next
    End Sub
    Sub Select_First_Panel_Next_lesson(ByVal tab_control_index As Integer)
        ' The panel key is the page index plus 0.1, so page 2 looks for Tag 2.1. The Tag is
        ' compared by exact equality, so it must convert to exactly this Double.
        Dim lesson_code As Double = tab_control_index + 0.1
        panel_select_by_lessson(lesson_code)
    End Sub
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If trial_version = True Then
            MsgBox("This is Trial Version")
        Else

            tabcontrol1.Visible = False
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        ' Sets the shared form8_active flag and clears this form's background before showing the
        ' overlay panel full size.
        form8_active = True
        Me.BackgroundImage = Nothing
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Visible = True
        dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)

    End Sub
    ''' <summary>
    ''' Either maximizes the given form or restores it at 810 by 550. Top and Left are reset to 0 in
    ''' both branches.
    ''' </summary>
    Sub max_size_form(ByVal fmx As System.Windows.Forms.Form, ByVal max_state As Boolean)
        If max_state = True Then
            With fmx
                .WindowState = FormWindowState.Maximized
                .Top = 0
                .Left = 0
            End With
        Else
            With fmx
                .Size = New System.Drawing.Size(810, 550)
                .WindowState = FormWindowState.Normal
                .Top = 0
                .Left = 0
            End With
        End If
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' The handler also runs when another button becomes checked and this one is unchecked. The
        ' If makes that unchecking do nothing to the grid.
        If RadioButton1.Checked = True Then
            global_language_type = "gail"
            refresh_datagridview(global_language_type)


        End If

        For x As Integer = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            If (InputLanguage.InstalledInputLanguages(x).LayoutName.Contains("English")) Then EnglishInput = InputLanguage.InstalledInputLanguages(x)
            Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Every language handler uses the same order: set global_language_type, load a keyboard
    ''' layout, switch CurrentInputLanguage to the matching culture, then rebuild the grid. english,
    ''' kurti and asees all use the en-US layout and culture, and differ only in the lesson text and
    ''' font the grid shows.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            global_language_type = "english"
            LoadKeyboardLayout("00000409", KLF_SUBSTITUTE_OK)
            Dim myculture As New Globalization.CultureInfo("en-US")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)

            refresh_datagridview(global_language_type)


        End If
    End Sub
    ''' <summary>
    ''' Click drives this method, not CheckedChanged, so checking a button in code does not reach
    ''' it. It sets global_exam_style to the clicked button's name and shows that style's
    ''' description.
    ''' </summary>
    Private Sub Radios_Click(ByVal sender As Object, ByVal e As EventArgs) Handles exam2.Click, exam1.Click, exam3.Click
        Dim clickedRadio As RadioButton = DirectCast(sender, RadioButton)
        If clickedRadio.Name = "exam1" Then
            exam_desc.Text = "Matter to type is given on upper half part of screen. Word to type is highlighted. Back space is allowed till current word. Wrong typed word makes bold. So user can identify such mistakes. One or more word afterwards the highlighted word can be skipped if needed skipped word will not added as mistakes."
            global_exam_style = "exam1"
        ElseIf clickedRadio.Name = "exam2" Then
            exam_desc.Text = "Wrong typed missed skipped or extra typed words are counted as errors One word=5 characters rule is followed. Word to type highlighted will not work. Auto scroll will be disabled. Back space will be fully disabled." & vbNewLine & "Total Marks=50, Marking formula (20/8000*Net speed DPH) " & vbNewLine & "Here Net Speed DPH = Net strokes Duration in minutes*60" & vbNewLine & "Test Duration 10 minutes"
            global_exam_style = "exam2"
        ElseIf clickedRadio.Name = "exam3" Then
            exam_desc.Text = "Audi able matter is given for dictation and then self dictated matter is used for steno typing and paper printed matter is given for SSC Back space is fully enabled till time over. Wrong typed and missed skipped words are counted as errors. Min. user can dictate the previewed exercise or can show the matter on screen by pressing the (Up) button on next screen. No word highlighter scrolling will work during test because of dictated paper printed matter."
            global_exam_style = "exam3"
        End If
    End Sub
    ''' <summary>
    ''' Typing for kurti uses the en-US input. Only the grid, through refresh_datagridview, uses a
    ''' custom font for this language.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then
            global_language_type = "kurti"
            LoadKeyboardLayout("00000409", KLF_SUBSTITUTE_OK)
            Dim myculture As New Globalization.CultureInfo("en-US")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)
            refresh_datagridview(global_language_type)
        End If
    End Sub
    ''' <summary>
    ''' Loads the hi-IN layout and culture first. It then looks for an installed layout whose
    ''' lowercased name is exactly "devanagari - inscript"; if one is found it replaces the culture
    ''' default, and otherwise the hi-IN default stays active.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            global_language_type = "inscript"
            Dim TotalInLang As Integer = InputLanguage.InstalledInputLanguages.Count
            LoadKeyboardLayout("00000439", KLF_SUBSTITUTE_OK)
            Dim myculture As New Globalization.CultureInfo("hi-IN")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)
            Dim sInputLangs As String = "devanagari - inscript"

            For I As Integer = 0 To TotalInLang - 1
                ' StrComp with the default binary comparison returns 0 only for an exact match of
                ' the lowercased name.
                If StrComp(InputLanguage.InstalledInputLanguages.Item(I).LayoutName.ToString.ToLower, sInputLangs) = 0 Then
                    hindiInput = InputLanguage.InstalledInputLanguages.Item(I)
                    InputLanguage.CurrentInputLanguage = hindiInput
                    Exit For
                End If
            Next


            refresh_datagridview(global_language_type)

        End If
    End Sub


    ''' <summary>
    ''' The first installed layout whose name contains "Punjabi" wins. If there is none, the pa
    ''' default stays active.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            global_language_type = "raavi"
            Dim TotalInLang As Integer = InputLanguage.InstalledInputLanguages.Count
            LoadKeyboardLayout("00000446", KLF_SUBSTITUTE_OK)
            Dim myculture As New Globalization.CultureInfo("pa")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)
            For x As Integer = 0 To TotalInLang - 1
                ' Contains is case-sensitive, so a layout named with "punjabi" in lower case does
                ' not match.
                If (InputLanguage.InstalledInputLanguages(x).LayoutName.Contains("Punjabi")) Then
                    punjabiInput = InputLanguage.InstalledInputLanguages(x)
                    InputLanguage.CurrentInputLanguage = punjabiInput
                    Exit For
                End If
            Next

            refresh_datagridview(global_language_type)

        End If
    End Sub
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            ' asees types with the en-US input. Only the grid, through pfc, uses a custom font for
            ' this language.
            global_language_type = "asees"
            LoadKeyboardLayout("00000409", KLF_SUBSTITUTE_OK)
            Dim myculture As New Globalization.CultureInfo("en-US")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(myculture)
            refresh_datagridview(global_language_type)
        End If
    End Sub


    ''' <summary>
    ''' Builds 20 rows from the raw load_lesson_data text, without the markup cleanup that
    ''' refresh_datagridview applies. It is the only method here that attaches the CellClick
    ''' handlers, so calling it a second time would attach them twice, and each click would then
    ''' open the lesson twice.
    ''' </summary>
    Sub create_lessons_datagridview()
        panel_for_hiding_tablelayout = New Panel
        dgv.ColumnCount = 6
        dgv.Columns(0).Name = "Sr No."
        dgv.Columns(0).Width = 40
        dgv.Columns(1).Name = "Lesson"
        dgv.Columns(1).Width = 450
        ' kurti uses pfc family 2 and asees family 1. Every other language uses Arial 12 for the
        ' Lesson column.
        If global_language_type = "kurti" Then
            dgv.Columns(1).DefaultCellStyle.Font = New Font(pfc.Families(2), 12)
        ElseIf global_language_type = "asees" Then
            dgv.Columns(1).DefaultCellStyle.Font = New Font(pfc.Families(1), 12)
        Else
            dgv.Columns(1).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Regular)
        End If

        dgv.Columns(2).Name = "Time"
        dgv.Columns(2).Width = 60
        dgv.Columns(3).Name = "Words"
        dgv.Columns(3).Width = 60
        dgv.Columns(4).Name = "Edit"
        dgv.Columns(4).Width = 60
        dgv.Columns(5).Name = "Run"
        dgv.Columns(5).Width = 60
        For x As Integer = 0 To 19
            Dim row_n As Integer = dgv.Rows.Add()
            Dim r As DataGridViewRow = dgv.Rows(row_n)
            r.Cells(0).Value = x + 1
            r.Cells(1).Value = load_lesson_data(x + 1, global_language_type)
            r.Cells(2).Value = load_lesson_time(x + 1, global_language_type)
            r.Cells(3).Value = Count_words(load_lesson_data(x + 1, global_language_type))

            ' Putting a new button cell in place of the text cell makes this row show a button.
            ' The cell's own Tag, holding the 1-based lesson id, is what dgv_CellClick reads
            ' later.
            Dim btn_Cell_Edit As New DataGridViewButtonCell
            r.Cells(4) = btn_Cell_Edit
            btn_Cell_Edit.Tag = x + 1
            btn_Cell_Edit.Value = "Edit"
            Dim btn_Cell_Run As New DataGridViewButtonCell
            r.Cells(5) = btn_Cell_Run
            btn_Cell_Run.Tag = x + 1
            btn_Cell_Run.Value = "Run"
        Next
        AddHandler dgv.CellClick, AddressOf dgv_CellClick
        AddHandler dgv.CellClick, AddressOf dgv_run_CellClick
        Me.Controls.Add(dgv)
        dgv.Top = 90
        dgv.Left = 20
        dgv.Height = 330
        dgv.Width = 800
        dgv.BringToFront()

        ' With adding turned off, no blank new-row follows the lesson rows, so every row index
        ' maps to a lesson.
        dgv.AllowUserToAddRows = False
    End Sub


    ''' <summary>
    ''' The Tag of the clicked button cell is used as the lesson id, so a sorted grid opens the
    ''' lesson shown in the row. RowIndex is -1 for a header click, and that case is ignored.
    ''' This one handler serves both the Edit column (4) and the Run column (5).
    ''' </summary>
    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 4 Then
                practise_lesson_edit_datagridview(dgv.Rows(e.RowIndex).Cells(4).Tag)
            ElseIf e.ColumnIndex = 5 Then
                practise_lesson_run_datagridview(dgv.Rows(e.RowIndex).Cells(5).Tag)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Attached to CellClick alongside dgv_CellClick. It does nothing, so only dgv_CellClick acts
    ''' on a click.
    ''' </summary>
    Private Sub dgv_run_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' The grid version of practise_lesson_edit. It takes the id from the Edit cell's Tag, while
    ''' global_lesson and current_lesson again come from tagcode.
    ''' </summary>
    Sub practise_lesson_edit_datagridview(ByVal thisbutton As Integer)
        hide_main_form_contorls()
        frm1 = New Form1

        global_lesson_id = thisbutton
        global_lesson = tagcode
        dadpanel1.Dock = DockStyle.Fill
        dadpanel1.Visible = True
        dadpanel1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        frm1.TopLevel = False
        frm1.TopMost = True
        frm1.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frm1.Parent = dadpanel1
        form1_active = True
        frm1.Show()
        frm1.KeyPreview = True
        current_lesson = tagcode
        frm1.BringToFront()
        dadpanel1.Controls.Add(frm1)

    End Sub
    ''' <summary>
    ''' Rebuilds the rows from scratch for lesson_type, giving 55 rows with ids 1 to 55. The font
    ''' choice reads global_language_type rather than lesson_type, so both need to agree. Every
    ''' caller here passes global_language_type.
    ''' </summary>
    Sub refresh_datagridview(ByVal lesson_type As String)
        dgv.Rows.Clear()
        dgv.ColumnCount = 6
        dgv.Columns(0).Name = "Sr No."
        dgv.Columns(0).Width = 40
        dgv.Columns(1).Name = "Lesson"
        dgv.Columns(1).Width = 450
        If global_language_type = "kurti" Then
            dgv.Columns(1).DefaultCellStyle.Font = New Font(pfc.Families(2), 12)
        ElseIf global_language_type = "asees" Then
            dgv.Columns(1).DefaultCellStyle.Font = New Font(pfc.Families(1), 12)
        Else
            dgv.Columns(1).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Regular)
        End If

        dgv.Columns(2).Name = "Time"
        dgv.Columns(2).Width = 60
        dgv.Columns(3).Name = "Words"
        dgv.Columns(3).Width = 60
        dgv.Columns(4).Name = "Edit"
        dgv.Columns(4).Width = 60
        dgv.Columns(5).Name = "Run"
        dgv.Columns(5).Width = 60
        For x As Integer = 0 To 54
            Dim row_n As Integer = dgv.Rows.Add()
            Dim r As DataGridViewRow = dgv.Rows(row_n)
            r.Cells(0).Value = x + 1
            ' The markup is stripped for display only. For example,
            ' "<div>a&nbsp;&quot;b&quot;</div>" shows as a"b". The double-space replace is a
            ' single pass, so four spaces shrink to two, not one.
            Dim rValue As String = load_lesson_data(x + 1, lesson_type).Replace("<div>", "")
            rValue = rValue.Replace("</div>", "")
            rValue = rValue.Replace("&quot;", Chr(34))
            rValue = rValue.Replace("  ", " ")
            r.Cells(1).Value = rValue.Replace("&nbsp;", "")
            r.Cells(2).Value = load_lesson_time(x + 1, lesson_type)
            ' The word count comes from the raw lesson text, not from the cleaned text shown in
            ' the Lesson column.
            r.Cells(3).Value = Count_words(load_lesson_data(x + 1, lesson_type))

            Dim btn_Cell_Edit As New DataGridViewButtonCell
            r.Cells(4) = btn_Cell_Edit
            btn_Cell_Edit.Tag = x + 1
            btn_Cell_Edit.Value = "Edit"
            Dim btn_Cell_Run As New DataGridViewButtonCell
            r.Cells(5) = btn_Cell_Run
            btn_Cell_Run.Tag = x + 1
            btn_Cell_Run.Value = "Run"


        Next

        ' Adding and placing the grid again on each refresh keeps it at 20,90 with a size of 800
        ' by 330, on top of the other controls.
        Me.Controls.Add(dgv)
        dgv.Top = 90
        dgv.Left = 20
        dgv.Height = 330
        dgv.Width = 800
        dgv.BringToFront()

        dgv.AllowUserToAddRows = False
    End Sub

End Class
