Partial Class frmCutAndPaste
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxCopyFrom = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxEncodeTo = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(384, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Paste the text to hide, press Encode, then copy the script into your page."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Text to encode:"
        '
        'tbxCopyFrom
        '
        Me.tbxCopyFrom.Multiline = True
        Me.tbxCopyFrom.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxCopyFrom.Location = New System.Drawing.Point(8, 50)
        Me.tbxCopyFrom.Name = "tbxCopyFrom"
        Me.tbxCopyFrom.Size = New System.Drawing.Size(384, 90)
        Me.tbxCopyFrom.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 146)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Paste"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(80, 146)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 24)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "C&lear"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(328, 146)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Encode"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Encoded text:"
        '
        'tbxEncodeTo
        '
        Me.tbxEncodeTo.Multiline = True
        Me.tbxEncodeTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxEncodeTo.Location = New System.Drawing.Point(8, 196)
        Me.tbxEncodeTo.Name = "tbxEncodeTo"
        Me.tbxEncodeTo.Size = New System.Drawing.Size(384, 90)
        Me.tbxEncodeTo.TabIndex = 7
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 292)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 24)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "&Copy"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(80, 292)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 24)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "Clea&r"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(328, 292)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Cl&ose"
        '
        'frmCutAndPaste
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 324)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.tbxEncodeTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tbxCopyFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frmCutAndPaste"
        Me.Text = "Cut and Paste"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbxCopyFrom As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tbxEncodeTo As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
