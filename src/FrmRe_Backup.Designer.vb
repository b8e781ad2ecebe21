Partial Class FrmRe_Backup
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TC1 As System.Windows.Forms.TabControl
    Friend WithEvents TP1 As System.Windows.Forms.TabPage
    Friend WithEvents TP2 As System.Windows.Forms.TabPage
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents cmdbackup As System.Windows.Forms.Button
    Friend WithEvents img1 As System.Windows.Forms.ImageList
    Friend WithEvents CM1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuRestore As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmRe_Backup))
        Me.TC1 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.cmdbackup = New System.Windows.Forms.Button()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.lvw1 = New System.Windows.Forms.ListView()
        Me.CM1 = New System.Windows.Forms.ContextMenu()
        Me.MenuRestore = New System.Windows.Forms.MenuItem()
        Me.img1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TC1.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC1
        '
        Me.TC1.Controls.Add(Me.TP1)
        Me.TC1.Controls.Add(Me.TP2)
        Me.TC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC1.Location = New System.Drawing.Point(0, 0)
        Me.TC1.Multiline = True
        Me.TC1.Name = "TC1"
        Me.TC1.SelectedIndex = 0
        Me.TC1.Size = New System.Drawing.Size(278, 188)
        Me.TC1.TabIndex = 0
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.cmdbackup)
        Me.TP1.Location = New System.Drawing.Point(4, 21)
        Me.TP1.Name = "TP1"
        Me.TP1.Size = New System.Drawing.Size(270, 163)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "备份"
        '
        'cmdbackup
        '
        Me.cmdbackup.Location = New System.Drawing.Point(70, 63)
        Me.cmdbackup.Name = "cmdbackup"
        Me.cmdbackup.Size = New System.Drawing.Size(130, 38)
        Me.cmdbackup.TabIndex = 0
        Me.cmdbackup.Text = "备份"
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.lvw1)
        Me.TP2.Location = New System.Drawing.Point(4, 21)
        Me.TP2.Name = "TP2"
        Me.TP2.Size = New System.Drawing.Size(270, 163)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "恢复"
        '
        'lvw1
        '
        Me.lvw1.ContextMenu = Me.CM1
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.Location = New System.Drawing.Point(0, 0)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(270, 163)
        Me.lvw1.SmallImageList = Me.img1
        Me.lvw1.TabIndex = 0
        Me.lvw1.View = System.Windows.Forms.View.SmallIcon
        '
        'CM1
        '
        Me.CM1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuRestore})
        '
        'MenuRestore
        '
        Me.MenuRestore.Index = 0
        Me.MenuRestore.Text = "恢复"
        '
        'img1
        '
        Me.img1.ImageSize = New System.Drawing.Size(16, 16)
        Me.img1.ImageStream = CType(resources.GetObject("img1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img1.TransparentColor = System.Drawing.Color.Transparent
        '
        'FrmRe_Backup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(278, 188)
        Me.Controls.Add(Me.TC1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRe_Backup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据备份/恢复"
        Me.TC1.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
