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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkMailTo As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCutAndPaste As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkPurchse As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkWebPage As System.Windows.Forms.LinkLabel
#End Region

End Class
