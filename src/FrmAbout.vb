''' <summary>
''' 关于软件: shows the title that the main window carries, and a button that closes the dialog.
''' </summary>
Public Class FrmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lbltitle = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.lbltitle.Location = New System.Drawing.Point(16, 24)
        Me.lbltitle.Size = New System.Drawing.Size(280, 40)
        ' The title is copied once, at construction, so a later change to the main window's title
        ' does not show here. Instanse builds a new MainForm if none exists or the last one was
        ' disposed.
        Me.lbltitle.Text = MainForm.Instanse.Text
        Me.cmdok.Location = New System.Drawing.Point(112, 80)
        Me.cmdok.Size = New System.Drawing.Size(88, 28)
        Me.cmdok.Text = "确定"
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.cmdok)
        ' Pressing Enter clicks cmdok, so the keyboard alone can close the dialog.
        Me.AcceptButton = Me.cmdok
        Me.ClientSize = New System.Drawing.Size(312, 124)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = MainForm.Instanse.Icon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "关于软件"
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' When the dialog is shown with ShowDialog, Close ends its modal loop and returns control
        ' to the caller.
        Me.Close()
    End Sub
End Class
