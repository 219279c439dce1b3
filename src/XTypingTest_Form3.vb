' Declares the designer-side half of a Windows Forms window: its constructor, its disposal, every
' child control, and the private per-instance state that the rest of the partial class works on.
' Sub New builds the controls through InitializeComponent, and Dispose tears down the component
' container that holds non-visual parts such as the timers. Controls are declared WithEvents, so
' handlers anywhere in the partial class can attach to them with Handles clauses. The Dim fields
' are shared by every method of the class and start at zero, False, Nothing or their stated
' initial value each time a form instance is created. A Win32 declaration lets the form load a
' keyboard layout by its identifier string.
Imports System.Management
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initialisers below run before this body, so they cannot see anything
    ''' InitializeComponent sets up, and every control field stays Nothing until that call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form releases its window handle and child controls
        ' even if disposing the component container throws.
        Try
            ' disposing is False when the call comes from the finalizer, and then managed objects
            ' such as the container must not be touched, so only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields are Friend so code in the same assembly can reach the controls, and
    ''' reassigning one of them moves every Handles-bound handler to the new instance.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents progress_pic As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop, so their handlers
    ''' can update labels and text boxes directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Next_button As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents count_right_words As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents count_mistakes As System.Windows.Forms.Label
    ''' <summary>
    ''' Being a CheckBox, its Checked state persists between clicks, so the form's other code can
    ''' read it as an on/off flag at any time.
    ''' </summary>
    Friend WithEvents pause_timer As System.Windows.Forms.CheckBox
    Friend WithEvents Type_text_panel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two TableLayoutPanels each lay out a grid of caption and value labels, so a value
    ''' label's position comes from its cell rather than from fixed coordinates.
    ''' </summary>
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents result2_time_taken As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents result2_typing_language As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents result2_gross_strokes As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents result2_gross_speed As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents result2_net_speed As System.Windows.Forms.Label
    Friend WithEvents result2_net_speed_wpm As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents result2_gross_speed_wpm As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents result2_netspeed_wpm As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents result2_total_words_typed As System.Windows.Forms.Label
    Friend WithEvents result2_right_words_typed As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents result2_mistakes As System.Windows.Forms.Label
    Friend WithEvents result2_sec2_accuracy As System.Windows.Forms.Label
    Friend WithEvents result2_accuracy As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents result2_error_hits As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Result2 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel_for_TPL As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents result2_passage As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents half_mistake_as_full_marks As System.Windows.Forms.Label
    Friend WithEvents gross_error As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents accuracy As System.Windows.Forms.Label
    Friend WithEvents half_mistake_as_full_wpm_dpm As System.Windows.Forms.Label
    Friend WithEvents marks As System.Windows.Forms.Label
    Friend WithEvents fullmistakes_panelties As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents accuracy_method2 As System.Windows.Forms.Label
    Friend WithEvents mistakes_only As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents right_typed_words As System.Windows.Forms.Label
    Friend WithEvents total_typed_words As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents net_speed_wpm As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents gross_speed_wpm As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents time_taken As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Typing_language As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents passage As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents half_mistake As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GS_NS As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Gspeedwpm As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents netspeeddph As System.Windows.Forms.Label
    Friend WithEvents netspeedwpm As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim declares Private instance fields, and an Integer without an initialiser
    ''' already starts at zero.
    ''' </summary>
    Dim postition_of_space As Integer
    Dim start_point As Integer
    Dim track_position As Integer
    Dim stglobal As String
    Dim st_position As Integer
    Dim count_success_keys As Integer
    Dim count_total_key_press As Integer
    Dim global_pause As Integer
    Dim form_time As Integer
    Dim count_space_keys_pressed As Integer
    Dim move_progress_bar As Integer
    ''' <summary>
    ''' These counters are reset only when a new form instance is constructed, so any per-run reset
    ''' inside the form must assign them again.
    ''' </summary>
    Dim count_top_char As Integer = 0
    Dim count_bottom_char As Integer = 0
    Dim count_third_char As Integer = 0
    Dim count_prevent_char As Integer = 0
    Dim count_100_char As Integer = 0
    Dim count_aaddhhaa_char As Integer = 0
    Dim count_special_char As Integer = 0
    ''' <summary>
    ''' InputLanguage fields are Nothing until assigned, so code that switches input language must
    ''' set them before reading their Culture or Handle.
    ''' </summary>
    Dim hindiInput As InputLanguage
    Dim EnglishInput As InputLanguage
    Dim punjabiInput As InputLanguage
    Dim keypress_count As Integer = 0
    Dim keytrack As Integer = 0
    ''' <summary>
    ''' Holds a flag for the scroll bar's state; it starts False until some other code sets it.
    ''' </summary>
    Dim scroll_bar_on As Boolean = False
    Dim count_words As Integer
    Dim collect_success_key_press As Integer
    Dim remember_last_key As Integer = 0
    Dim second_last_remember_key As Integer = 0
    ''' <summary>
    ''' Declare without a charset modifier marshals strings as ANSI, which matches the A-suffixed
    ''' entry point; the layout identifier is passed as a string, and a zero return means the layout
    ''' could not be loaded.
    ''' </summary>
    Private Declare Function LoadKeyboardLayout Lib "user32.dll" Alias "LoadKeyboardLayoutA" (ByVal pwszKLID As String, ByVal flags As Integer) As Integer
    ''' <summary>
    ''' These run as field initialisers before InitializeComponent, so they capture the form's size
    ''' at that moment and not any size applied later by the designer code or the user.
    ''' </summary>
    Dim CW As Integer = Me.Width
    Dim CH As Integer = Me.Height
    Dim IW As Integer = Me.Width
    Dim IH As Integer = Me.Height
    ''' <summary>
    ''' A line number and an index give a position within text, so this pair can be stored here and
    ''' read back by separate calls.
    ''' </summary>
    Dim highlight_index As Integer
    Dim highlight_line As Integer
    ''' <summary>
    ''' Both counters start at zero for each form instance; nothing in the shown code resets them.
    ''' </summary>
    Dim count_right As Integer = 0
    Dim count_wrong As Integer = 0
    Dim lesson_type As String = ""

    ''' <summary>
    ''' Starts at zero and, like the other counters, keeps its value between calls until code
    ''' assigns it again.
    ''' </summary>
    Dim timex As Integer = 0
    Dim str_for_richtextbox2 As String = ""
End Class
