<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lesson_text = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lesson_time = New System.Windows.Forms.NumericUpDown()
        Me.save_button = New System.Windows.Forms.Button()
        Me.cancel_button = New System.Windows.Forms.Button()
        CType(Me.lesson_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lesson"
        '
        'lesson_text
        '
        Me.lesson_text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lesson_text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lesson_text.Location = New System.Drawing.Point(20, 48)
        Me.lesson_text.Multiline = True
        Me.lesson_text.Name = "lesson_text"
        Me.lesson_text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lesson_text.Size = New System.Drawing.Size(780, 300)
        Me.lesson_text.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(20, 366)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Time (minutes)"
        '
        'lesson_time
        '
        Me.lesson_time.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lesson_time.Location = New System.Drawing.Point(170, 364)
        Me.lesson_time.Name = "lesson_time"
        Me.lesson_time.Size = New System.Drawing.Size(80, 26)
        Me.lesson_time.TabIndex = 3
        '
        'save_button
        '
        Me.save_button.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save_button.ForeColor = System.Drawing.Color.DarkBlue
        Me.save_button.Location = New System.Drawing.Point(20, 410)
        Me.save_button.Name = "save_button"
        Me.save_button.Size = New System.Drawing.Size(110, 40)
        Me.save_button.TabIndex = 4
        Me.save_button.Text = "Save"
        Me.save_button.UseVisualStyleBackColor = True
        '
        'cancel_button
        '
        Me.cancel_button.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancel_button.ForeColor = System.Drawing.Color.DarkBlue
        Me.cancel_button.Location = New System.Drawing.Point(140, 410)
        Me.cancel_button.Name = "cancel_button"
        Me.cancel_button.Size = New System.Drawing.Size(110, 40)
        Me.cancel_button.TabIndex = 5
        Me.cancel_button.Text = "Cancel"
        Me.cancel_button.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(820, 470)
        Me.Controls.Add(Me.cancel_button)
        Me.Controls.Add(Me.save_button)
        Me.Controls.Add(Me.lesson_time)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lesson_text)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Edit Lesson"
        CType(Me.lesson_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lesson_text As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lesson_time As System.Windows.Forms.NumericUpDown
    Friend WithEvents save_button As System.Windows.Forms.Button
    Friend WithEvents cancel_button As System.Windows.Forms.Button

End Class
