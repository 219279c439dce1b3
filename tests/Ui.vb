Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program keeps its forms on one thread for the whole run, so every test body runs on one
''' thread too, with the main window shown as the program shows it. Message boxes are answered
''' with answer, and their texts are kept in messages.
''' </summary>
Module Ui
    Public messages As New List(Of String)
    Public answer As DialogResult
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ui_thread As Thread

    ReadOnly Property main As Form4
        Get
            Return WindowsApplication1.My.MyProject.Forms.Form4
        End Get
    End Property

    ''' <summary>
    ''' The typing test that Run opened inside the main window, or Nothing.
    ''' </summary>
    Function test_form() As XTypingTest_Form3
        Return main.dadpanel1.Controls.OfType(Of XTypingTest_Form3)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Types text into the test's typing box as the keyboard does: key down, character and key up.
    ''' </summary>
    Sub type_keys(ByVal text As String)
        Dim box As RichTextBox = test_form().RichTextBox2
        Dim wnd_proc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            Dim key As Integer = If(c = ","c, Keys.Oemcomma, AscW(Char.ToUpper(c)))
            For Each key_message In {Message.Create(box.Handle, &H100, New IntPtr(key), IntPtr.Zero), Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero), Message.Create(box.Handle, &H101, New IntPtr(key), IntPtr.Zero)}
                wnd_proc.Invoke(box, {key_message})
            Next
        Next
        Application.DoEvents()
    End Sub

    Sub Run(ByVal body As Action)
        If ui_thread Is Nothing Then
            ui_thread = New Thread(AddressOf do_work) With {.IsBackground = True}
            ui_thread.SetApartmentState(ApartmentState.STA)
            ui_thread.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     messages.Clear()
                     answer = DialogResult.OK
                     global_exam_style = "exam1"
                     Try
                         body()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     ' Every test leaves the main window as it found it.
                     If test_form() IsNot Nothing Then test_form().cancel_work()
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub do_work()
        Dim answerer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answerer.Tick, AddressOf answer_message_boxes
        answerer.Start()
        main.Show()
        For Each job As Action In work.GetConsumingEnumerable()
            job()
        Next
    End Sub

    Private Sub answer_message_boxes(sender As Object, e As EventArgs)
        For Each open_form As Form In Application.OpenForms
            If open_form.GetType().Name = "MessageBoxForm" Then
                messages.Add(open_form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open_form))
                open_form.DialogResult = answer
                Exit For
            End If
        Next
    End Sub
End Module
