Partial Class FrmUsers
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
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents Gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.TextBox
    Friend WithEvents R1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdadd As System.Windows.Forms.Button
    Friend WithEvents cmdmodify As System.Windows.Forms.Button
    Friend WithEvents cmddel As System.Windows.Forms.Button
    Friend WithEvents R2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtpassword As System.Windows.Forms.TextBox
    Friend WithEvents txtconform As System.Windows.Forms.TextBox
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
    Friend WithEvents Img1 As System.Windows.Forms.ImageList
    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmUsers))
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.Img1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Gb1 = New System.Windows.Forms.GroupBox
        Me.txtconform = New System.Windows.Forms.TextBox
        Me.txtpassword = New System.Windows.Forms.TextBox
        Me.R2 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.R1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtusername = New System.Windows.Forms.TextBox
        Me.cmdadd = New System.Windows.Forms.Button
        Me.cmdmodify = New System.Windows.Forms.Button
        Me.cmddel = New System.Windows.Forms.Button
        Me.cmdsave = New System.Windows.Forms.Button
        Me.cmdclose = New System.Windows.Forms.Button
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        Me.Gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvw1
        '
        Me.lvw1.LargeImageList = Me.Img1
        Me.lvw1.Location = New System.Drawing.Point(5, 4)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(347, 84)
        Me.lvw1.TabIndex = 0
        Me.ttp.SetToolTip(Me.lvw1, "您可以将默认用户删除，但必须保留一个有管理员权限的用户！")
        '
        'Img1
        '
        Me.Img1.ImageSize = New System.Drawing.Size(32, 32)
        Me.Img1.ImageStream = CType(resources.GetObject("Img1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Gb1
        '
        Me.Gb1.Controls.Add(Me.txtconform)
        Me.Gb1.Controls.Add(Me.txtpassword)
        Me.Gb1.Controls.Add(Me.R2)
        Me.Gb1.Controls.Add(Me.Label3)
        Me.Gb1.Controls.Add(Me.Label2)
        Me.Gb1.Controls.Add(Me.R1)
        Me.Gb1.Controls.Add(Me.Label1)
        Me.Gb1.Controls.Add(Me.txtusername)
        Me.Gb1.Location = New System.Drawing.Point(4, 124)
        Me.Gb1.Name = "Gb1"
        Me.Gb1.Size = New System.Drawing.Size(352, 90)
        Me.Gb1.TabIndex = 1
        Me.Gb1.TabStop = False
        '
        'txtconform
        '
        Me.txtconform.Location = New System.Drawing.Point(56, 64)
        Me.txtconform.MaxLength = 20
        Me.txtconform.Name = "txtconform"
        Me.txtconform.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtconform.Size = New System.Drawing.Size(120, 21)
        Me.txtconform.TabIndex = 7
        Me.txtconform.Text = ""
        '
        'txtpassword
        '
        Me.txtpassword.Location = New System.Drawing.Point(56, 36)
        Me.txtpassword.MaxLength = 20
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpassword.Size = New System.Drawing.Size(120, 21)
        Me.txtpassword.TabIndex = 6
        Me.txtpassword.Text = ""
        '
        'R2
        '
        Me.R2.Location = New System.Drawing.Point(236, 56)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(96, 22)
        Me.R2.TabIndex = 5
        Me.R2.Text = "操作员"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "重复："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "密码："
        '
        'R1
        '
        Me.R1.Location = New System.Drawing.Point(236, 22)
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(77, 23)
        Me.R1.TabIndex = 2
        Me.R1.Text = "管理员"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "帐号："
        '
        'txtusername
        '
        Me.txtusername.Location = New System.Drawing.Point(56, 12)
        Me.txtusername.MaxLength = 20
        Me.txtusername.Name = "txtusername"
        Me.txtusername.Size = New System.Drawing.Size(120, 21)
        Me.txtusername.TabIndex = 1
        Me.txtusername.Text = ""
        '
        'cmdadd
        '
        Me.cmdadd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdadd.Location = New System.Drawing.Point(22, 92)
        Me.cmdadd.Name = "cmdadd"
        Me.cmdadd.Size = New System.Drawing.Size(82, 26)
        Me.cmdadd.TabIndex = 2
        Me.cmdadd.Text = "新增"
        '
        'cmdmodify
        '
        Me.cmdmodify.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdmodify.Location = New System.Drawing.Point(138, 92)
        Me.cmdmodify.Name = "cmdmodify"
        Me.cmdmodify.Size = New System.Drawing.Size(86, 26)
        Me.cmdmodify.TabIndex = 3
        Me.cmdmodify.Text = "修改"
        '
        'cmddel
        '
        Me.cmddel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmddel.Location = New System.Drawing.Point(252, 92)
        Me.cmddel.Name = "cmddel"
        Me.cmddel.Size = New System.Drawing.Size(84, 26)
        Me.cmddel.TabIndex = 4
        Me.cmddel.Text = "删除"
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdsave.Location = New System.Drawing.Point(48, 224)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(108, 26)
        Me.cmdsave.TabIndex = 5
        Me.cmdsave.Text = "保存"
        '
        'cmdclose
        '
        Me.cmdclose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdclose.Location = New System.Drawing.Point(200, 224)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(112, 26)
        Me.cmdclose.TabIndex = 6
        Me.cmdclose.Text = "关闭"
        '
        'FrmUsers
        '
        Me.AcceptButton = Me.cmdsave
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdclose
        Me.ClientSize = New System.Drawing.Size(358, 264)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.cmddel)
        Me.Controls.Add(Me.cmdmodify)
        Me.Controls.Add(Me.cmdadd)
        Me.Controls.Add(Me.Gb1)
        Me.Controls.Add(Me.lvw1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUsers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "操作员管理"
        Me.Gb1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
