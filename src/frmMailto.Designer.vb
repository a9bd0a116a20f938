Partial Class frmMailto
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxEmail = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxSubject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbxTitle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbxEncoded = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(384, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Build a mailto link that address harvesters cannot read."
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(8, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "E-mail:"
        '
        'tbxEmail
        '
        Me.tbxEmail.Location = New System.Drawing.Point(88, 32)
        Me.tbxEmail.Name = "tbxEmail"
        Me.tbxEmail.Size = New System.Drawing.Size(304, 20)
        Me.tbxEmail.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(8, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Subject:"
        '
        'tbxSubject
        '
        Me.tbxSubject.Location = New System.Drawing.Point(88, 56)
        Me.tbxSubject.Name = "tbxSubject"
        Me.tbxSubject.Size = New System.Drawing.Size(304, 20)
        Me.tbxSubject.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(8, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Link text:"
        '
        'tbxTitle
        '
        Me.tbxTitle.Location = New System.Drawing.Point(88, 80)
        Me.tbxTitle.Name = "tbxTitle"
        Me.tbxTitle.Size = New System.Drawing.Size(304, 20)
        Me.tbxTitle.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(88, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "The page shows the link text; the address stays hidden."
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "&Make Link"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Encoded link:"
        '
        'tbxEncoded
        '
        Me.tbxEncoded.Multiline = True
        Me.tbxEncoded.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxEncoded.Location = New System.Drawing.Point(8, 174)
        Me.tbxEncoded.Name = "tbxEncoded"
        Me.tbxEncoded.Size = New System.Drawing.Size(384, 72)
        Me.tbxEncoded.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(384, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Paste the encoded link into your page where the link should appear."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 272)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "&Copy"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(328, 272)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "C&lose"
        '
        'frmMailto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 304)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbxEncoded)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbxTitle)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbxSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbxEmail)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmMailto"
        Me.Text = "Mailto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbxEmail As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbxEncoded As System.Windows.Forms.TextBox
    Friend WithEvents tbxSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
#End Region

End Class
