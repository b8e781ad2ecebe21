Option Strict Off
Option Explicit On
Partial Public Class FrmPubPlan
	Inherits System.Windows.Forms.Form

	'Windows 窗体设计器需要该过程。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmbmonth As System.Windows.Forms.ComboBox
	Friend WithEvents cmbname As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents cmbtype As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents lvw1 As System.Windows.Forms.ListView
	Friend WithEvents sta1 As System.Windows.Forms.StatusBar
	Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
	Friend WithEvents cmdok As System.Windows.Forms.Button
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmPubPlan))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.cmdok = New System.Windows.Forms.Button
		Me.cmbtype = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbname = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmbmonth = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lvw1 = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.sta1 = New System.Windows.Forms.StatusBar
		Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
		Me.GroupBox1.SuspendLayout()
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.cmdok)
		Me.GroupBox1.Controls.Add(Me.cmbtype)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.cmbname)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.cmbmonth)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
		Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(358, 82)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		'
		'cmdok
		'
		Me.cmdok.BackColor = System.Drawing.Color.DarkGray
		Me.cmdok.Location = New System.Drawing.Point(224, 45)
		Me.cmdok.Name = "cmdok"
		Me.cmdok.Size = New System.Drawing.Size(124, 22)
		Me.cmdok.TabIndex = 3
		Me.cmdok.Text = "指定"
		'
		'cmbtype
		'
		Me.cmbtype.Items.AddRange(New Object() {"收入预算", "支出预算"})
		Me.cmbtype.Location = New System.Drawing.Point(76, 45)
		Me.cmbtype.Name = "cmbtype"
		Me.cmbtype.Size = New System.Drawing.Size(108, 20)
		Me.cmbtype.TabIndex = 1
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(10, 49)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(66, 17)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "预算类型："
		'
		'cmbname
		'
		Me.cmbname.Location = New System.Drawing.Point(76, 15)
		Me.cmbname.Name = "cmbname"
		Me.cmbname.Size = New System.Drawing.Size(108, 20)
		Me.cmbname.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(10, 19)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(66, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "预算名称："
		'
		'cmbmonth
		'
		Me.cmbmonth.Location = New System.Drawing.Point(264, 16)
		Me.cmbmonth.Name = "cmbmonth"
		Me.cmbmonth.Size = New System.Drawing.Size(88, 20)
		Me.cmbmonth.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(220, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(42, 17)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "月份："
		'
		'lvw1
		'
		Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
		Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lvw1.FullRowSelect = True
		Me.lvw1.GridLines = True
		Me.lvw1.Location = New System.Drawing.Point(0, 82)
		Me.lvw1.Name = "lvw1"
		Me.lvw1.Size = New System.Drawing.Size(358, 210)
		Me.lvw1.TabIndex = 1
		Me.lvw1.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "月份"
		Me.ColumnHeader1.Width = 77
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "预算编号"
		Me.ColumnHeader2.Width = 66
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "预算名称"
		Me.ColumnHeader3.Width = 133
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "预算类型"
		Me.ColumnHeader4.Width = 74
		'
		'sta1
		'
		Me.sta1.Location = New System.Drawing.Point(0, 272)
		Me.sta1.Name = "sta1"
		Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
		Me.sta1.ShowPanels = True
		Me.sta1.Size = New System.Drawing.Size(358, 20)
		Me.sta1.SizingGrip = False
		Me.sta1.TabIndex = 2
		'
		'StatusBarPanel1
		'
		Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
		Me.StatusBarPanel1.Width = 358
		'
		'FrmPubPlan
		'
		Me.AutoScale = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(358, 292)
		Me.Controls.Add(Me.sta1)
		Me.Controls.Add(Me.lvw1)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmPubPlan"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "收支预算分配"
		Me.GroupBox1.ResumeLayout(False)
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class
