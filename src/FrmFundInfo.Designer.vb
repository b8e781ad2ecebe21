Partial Class FrmFundInfo
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cm1 As System.Windows.Forms.ContextMenu

    Friend WithEvents MenuDEL As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtdwjz As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtdm As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuModify As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFen As System.Windows.Forms.MenuItem
    Friend WithEvents txtfen As System.Windows.Forms.TextBox
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtdate As DateText.DateTxt
    Friend WithEvents ttp As System.Windows.Forms.ToolTip

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmFundInfo))
        Me.cm1 = New System.Windows.Forms.ContextMenu
        Me.MenuDEL = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuModify = New System.Windows.Forms.MenuItem
        Me.MenuFen = New System.Windows.Forms.MenuItem
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtdate = New DateText.DateTxt
        Me.txtdwjz = New System.Windows.Forms.TextBox
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtdm = New System.Windows.Forms.TextBox
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.txtmemo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.txtfen = New System.Windows.Forms.TextBox
        Me.pan1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cm1
        '
        Me.cm1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDEL, Me.MenuItem1, Me.MenuModify, Me.MenuFen})
        '
        'MenuDEL
        '
        Me.MenuDEL.Index = 0
        Me.MenuDEL.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuDEL.Text = "删除"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'MenuModify
        '
        Me.MenuModify.Index = 2
        Me.MenuModify.Text = "修改净值"
        '
        'MenuFen
        '
        Me.MenuFen.Index = 3
        Me.MenuFen.Text = "修改份额"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 470
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 358)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(470, 19)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtdate)
        Me.GroupBox1.Controls.Add(Me.txtdwjz)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtdm)
        Me.GroupBox1.Controls.Add(Me.cmdcancel)
        Me.GroupBox1.Controls.Add(Me.txtmemo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdok)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtdate
        '
        Me.dtdate.Location = New System.Drawing.Point(236, 40)
        Me.dtdate.Name = "dtdate"
        Me.dtdate.Size = New System.Drawing.Size(88, 21)
        Me.dtdate.TabIndex = 15
        Me.dtdate.Value = "2008-09-18"
        Me.dtdate.背景色 = System.Drawing.Color.Empty
        '
        'txtdwjz
        '
        Me.txtdwjz.Location = New System.Drawing.Point(72, 40)
        Me.txtdwjz.MaxLength = 10
        Me.txtdwjz.Name = "txtdwjz"
        Me.txtdwjz.Size = New System.Drawing.Size(92, 21)
        Me.txtdwjz.TabIndex = 2
        Me.txtdwjz.Text = ""
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(236, 12)
        Me.txtname.MaxLength = 10
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(88, 21)
        Me.txtname.TabIndex = 1
        Me.txtname.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(192, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "名称："
        '
        'txtdm
        '
        Me.txtdm.Location = New System.Drawing.Point(72, 12)
        Me.txtdm.MaxLength = 10
        Me.txtdm.Name = "txtdm"
        Me.txtdm.Size = New System.Drawing.Size(92, 21)
        Me.txtdm.TabIndex = 0
        Me.txtdm.Text = ""
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(352, 60)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(100, 28)
        Me.cmdcancel.TabIndex = 5
        Me.cmdcancel.Text = "取消"
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(72, 72)
        Me.txtmemo.MaxLength = 20
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(252, 21)
        Me.txtmemo.TabIndex = 3
        Me.txtmemo.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "备注："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "单位净值："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "代码："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(192, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "日期："
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdok.Location = New System.Drawing.Point(352, 16)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(100, 28)
        Me.cmdok.TabIndex = 4
        Me.cmdok.Text = "确定"
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvw1.ContextMenu = Me.cm1
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(0, 101)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(470, 257)
        Me.lvw1.TabIndex = 10
        Me.lvw1.TabStop = False
        Me.ttp.SetToolTip(Me.lvw1, "找不到想要的按钮请试下鼠标右键")
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "代码"
        Me.ColumnHeader1.Width = 59
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "名称"
        Me.ColumnHeader7.Width = 107
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "单位净值"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "份额"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "购入日期"
        Me.ColumnHeader10.Width = 88
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "备注"
        Me.ColumnHeader11.Width = 91
        '
        'txtfen
        '
        Me.txtfen.Location = New System.Drawing.Point(110, 15)
        Me.txtfen.MaxLength = 10
        Me.txtfen.Name = "txtfen"
        Me.txtfen.Size = New System.Drawing.Size(92, 21)
        Me.txtfen.TabIndex = 11
        Me.txtfen.Text = ""
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.txtfen)
        Me.pan1.Location = New System.Drawing.Point(125, 200)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(221, 52)
        Me.pan1.TabIndex = 12
        Me.pan1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "请输入份额："
        '
        'FrmFundInfo
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(470, 377)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.sta1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFundInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "证券资料"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
