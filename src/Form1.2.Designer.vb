Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.from_text = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.date_pick = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.size_text = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.subj_text = New System.Windows.Forms.TextBox
        Me.msg_text = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From:"
        '
        'from_text
        '
        Me.from_text.Location = New System.Drawing.Point(56, 8)
        Me.from_text.Name = "from_text"
        Me.from_text.Size = New System.Drawing.Size(368, 20)
        Me.from_text.TabIndex = 1
        Me.from_text.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Sent:"
        '
        'date_pick
        '
        Me.date_pick.Location = New System.Drawing.Point(56, 32)
        Me.date_pick.Name = "date_pick"
        Me.date_pick.Size = New System.Drawing.Size(136, 20)
        Me.date_pick.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Size:"
        '
        'size_text
        '
        Me.size_text.Location = New System.Drawing.Point(232, 32)
        Me.size_text.Name = "size_text"
        Me.size_text.Size = New System.Drawing.Size(192, 20)
        Me.size_text.TabIndex = 5
        Me.size_text.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Subject:"
        '
        'subj_text
        '
        Me.subj_text.Location = New System.Drawing.Point(56, 56)
        Me.subj_text.Name = "subj_text"
        Me.subj_text.Size = New System.Drawing.Size(368, 20)
        Me.subj_text.TabIndex = 7
        Me.subj_text.Text = ""
        '
        'msg_text
        '
        Me.msg_text.Location = New System.Drawing.Point(8, 80)
        Me.msg_text.Multiline = True
        Me.msg_text.Name = "msg_text"
        Me.msg_text.Size = New System.Drawing.Size(416, 224)
        Me.msg_text.TabIndex = 8
        Me.msg_text.Text = ""
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 310)
        Me.Controls.Add(Me.msg_text)
        Me.Controls.Add(Me.subj_text)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.size_text)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.date_pick)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.from_text)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "First message in Outlook inbox (API sample)"
        Me.ResumeLayout(False)

    End Sub

End Class
