Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkWebPage = New System.Windows.Forms.LinkLabel()
        Me.linkCutAndPaste = New System.Windows.Forms.LinkLabel()
        Me.LinkMailTo = New System.Windows.Forms.LinkLabel()
        Me.LinkPurchse = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(276, 44)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Hide the e-mail addresses in your web pages from the programs that harvest them for spam."
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'LinkWebPage
        '
        Me.ToolTip1.SetToolTip(Me.LinkWebPage, "Protect every e-mail address in a web page, or in a whole folder")
        Me.LinkWebPage.Location = New System.Drawing.Point(16, 60)
        Me.LinkWebPage.Name = "LinkWebPage"
        Me.LinkWebPage.Size = New System.Drawing.Size(200, 16)
        Me.LinkWebPage.TabIndex = 1
        Me.LinkWebPage.Text = "Encode Files"
        '
        'linkCutAndPaste
        '
        Me.ToolTip1.SetToolTip(Me.linkCutAndPaste, "Encode text that you paste in")
        Me.linkCutAndPaste.Location = New System.Drawing.Point(16, 84)
        Me.linkCutAndPaste.Name = "linkCutAndPaste"
        Me.linkCutAndPaste.Size = New System.Drawing.Size(200, 16)
        Me.linkCutAndPaste.TabIndex = 2
        Me.linkCutAndPaste.Text = "Cut and Paste"
        '
        'LinkMailTo
        '
        Me.ToolTip1.SetToolTip(Me.LinkMailTo, "Build an encoded mailto link")
        Me.LinkMailTo.Location = New System.Drawing.Point(16, 108)
        Me.LinkMailTo.Name = "LinkMailTo"
        Me.LinkMailTo.Size = New System.Drawing.Size(200, 16)
        Me.LinkMailTo.TabIndex = 3
        Me.LinkMailTo.Text = "Mailto Link"
        '
        'LinkPurchse
        '
        Me.ToolTip1.SetToolTip(Me.LinkPurchse, "Enter your registration code")
        Me.LinkPurchse.Location = New System.Drawing.Point(16, 132)
        Me.LinkPurchse.Name = "LinkPurchse"
        Me.LinkPurchse.Size = New System.Drawing.Size(200, 16)
        Me.LinkPurchse.TabIndex = 4
        Me.LinkPurchse.Text = "Purchase"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 160)
        Me.Controls.Add(Me.LinkPurchse)
        Me.Controls.Add(Me.LinkMailTo)
        Me.Controls.Add(Me.linkCutAndPaste)
        Me.Controls.Add(Me.LinkWebPage)
        Me.Controls.Add(Me.Label2)
        Me.Opacity = 0
        Me.Name = "frmMain"
        Me.Text = "Invisible Email"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkMailTo As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCutAndPaste As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkPurchse As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkWebPage As System.Windows.Forms.LinkLabel
#End Region

End Class
