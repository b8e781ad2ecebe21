<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmInOutCount
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtto As DateText.DateTxt
    Friend WithEvents Rany As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbmonth As System.Windows.Forms.ComboBox
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents Rmonth As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dtfrom As DateText.DateTxt
    Friend WithEvents img1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tvw1 As System.Windows.Forms.TreeView
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

    Private components As System.ComponentModel.IContainer

    'NOTE: Form1 的以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmInOutCount))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.gb2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtfrom = New DateText.DateTxt
        Me.dtto = New DateText.DateTxt
        Me.cmbmonth = New System.Windows.Forms.ComboBox
        Me.Rany = New System.Windows.Forms.RadioButton
        Me.Rmonth = New System.Windows.Forms.RadioButton
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.tvw1 = New System.Windows.Forms.TreeView
        Me.img1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1.SuspendLayout()
        Me.gb2.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.gb2)
        Me.GroupBox1.Controls.Add(Me.cmbmonth)
        Me.GroupBox1.Controls.Add(Me.Rany)
        Me.GroupBox1.Controls.Add(Me.Rmonth)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(848, 63)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Button1.Location = New System.Drawing.Point(676, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 30)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "刷新记录"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.Label2)
        Me.gb2.Controls.Add(Me.Label1)
        Me.gb2.Controls.Add(Me.dtfrom)
        Me.gb2.Controls.Add(Me.dtto)
        Me.gb2.Enabled = False
        Me.gb2.Location = New System.Drawing.Point(368, 12)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(293, 39)
        Me.gb2.TabIndex = 5
        Me.gb2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(149, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "到"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "从"
        '
        'dtfrom
        '
        Me.dtfrom.Location = New System.Drawing.Point(38, 11)
        Me.dtfrom.Name = "dtfrom"
        Me.dtfrom.Size = New System.Drawing.Size(106, 21)
        Me.dtfrom.TabIndex = 3
        Me.dtfrom.Value = "2008-04-09"
        Me.dtfrom.背景色 = System.Drawing.Color.Empty
        '
        'dtto
        '
        Me.dtto.Location = New System.Drawing.Point(173, 11)
        Me.dtto.Name = "dtto"
        Me.dtto.Size = New System.Drawing.Size(105, 21)
        Me.dtto.TabIndex = 4
        Me.dtto.Value = "2008-04-09"
        Me.dtto.背景色 = System.Drawing.Color.Empty
        '
        'cmbmonth
        '
        Me.cmbmonth.Location = New System.Drawing.Point(128, 24)
        Me.cmbmonth.Name = "cmbmonth"
        Me.cmbmonth.Size = New System.Drawing.Size(114, 20)
        Me.cmbmonth.TabIndex = 2
        Me.cmbmonth.Text = "请选择月份"
        '
        'Rany
        '
        Me.Rany.Location = New System.Drawing.Point(272, 24)
        Me.Rany.Name = "Rany"
        Me.Rany.Size = New System.Drawing.Size(101, 23)
        Me.Rany.TabIndex = 1
        Me.Rany.Text = "任意统计"
        '
        'Rmonth
        '
        Me.Rmonth.Checked = True
        Me.Rmonth.Location = New System.Drawing.Point(32, 24)
        Me.Rmonth.Name = "Rmonth"
        Me.Rmonth.Size = New System.Drawing.Size(101, 23)
        Me.Rmonth.TabIndex = 0
        Me.Rmonth.TabStop = True
        Me.Rmonth.Text = "整月统计"
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 589)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(848, 20)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 2
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 848
        '
        'tvw1
        '
        Me.tvw1.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvw1.ImageList = Me.img1
        Me.tvw1.Location = New System.Drawing.Point(0, 63)
        Me.tvw1.Name = "tvw1"
        Me.tvw1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("所有项目")})
        Me.tvw1.SelectedImageIndex = 2
        Me.tvw1.Size = New System.Drawing.Size(206, 526)
        Me.tvw1.TabIndex = 3
        '
        'img1
        '
        Me.img1.ImageSize = New System.Drawing.Size(16, 16)
        Me.img1.ImageStream = CType(resources.GetObject("img1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(206, 63)
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(642, 526)
        Me.lvw1.TabIndex = 4
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 95
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "操作员"
        Me.ColumnHeader2.Width = 78
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "项目名称"
        Me.ColumnHeader3.Width = 89
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "金额"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "支付方式"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "备注"
        Me.ColumnHeader6.Width = 247
        '
        'FrmInOutCount
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(848, 609)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.tvw1)
        Me.Controls.Add(Me.sta1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInOutCount"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmInOutCount"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
