Partial Public Class FrmInOutLog
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbitem As System.Windows.Forms.ComboBox
    Friend WithEvents txtmoney As System.Windows.Forms.TextBox
    Friend WithEvents Rcash As System.Windows.Forms.RadioButton
    Friend WithEvents cmbbank As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtmemo As System.Windows.Forms.TextBox
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents lvw1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents lbltype As System.Windows.Forms.Label
    Friend WithEvents Rbank As System.Windows.Forms.RadioButton
    Friend WithEvents cm1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuDEL As System.Windows.Forms.MenuItem
    Friend WithEvents dtdate As DateText.DateTxt

#Region "窗体的初始化"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmInOutLog))
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdok = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtdate = New DateText.DateTxt
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.txtmemo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbbank = New System.Windows.Forms.ComboBox
        Me.Rbank = New System.Windows.Forms.RadioButton
        Me.Rcash = New System.Windows.Forms.RadioButton
        Me.lbltype = New System.Windows.Forms.Label
        Me.txtmoney = New System.Windows.Forms.TextBox
        Me.cmbitem = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.lvw1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.cm1 = New System.Windows.Forms.ContextMenu
        Me.MenuDEL = New System.Windows.Forms.MenuItem
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(248, 16)
        Me.txtname.MaxLength = 20
        Me.txtname.Name = "txtname"
        Me.txtname.ReadOnly = True
        Me.txtname.Size = New System.Drawing.Size(92, 21)
        Me.txtname.TabIndex = 1
        Me.txtname.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "日期："
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdok.Location = New System.Drawing.Point(352, 32)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(92, 30)
        Me.cmdok.TabIndex = 8
        Me.cmdok.Text = "确定"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.dtdate)
        Me.GroupBox1.Controls.Add(Me.cmdcancel)
        Me.GroupBox1.Controls.Add(Me.txtmemo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbbank)
        Me.GroupBox1.Controls.Add(Me.Rbank)
        Me.GroupBox1.Controls.Add(Me.Rcash)
        Me.GroupBox1.Controls.Add(Me.lbltype)
        Me.GroupBox1.Controls.Add(Me.txtmoney)
        Me.GroupBox1.Controls.Add(Me.cmbitem)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdok)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 131)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtdate
        '
        Me.dtdate.Location = New System.Drawing.Point(76, 16)
        Me.dtdate.Name = "dtdate"
        Me.dtdate.Size = New System.Drawing.Size(92, 21)
        Me.dtdate.TabIndex = 13
        Me.dtdate.Value = "2008-09-18"
        Me.dtdate.背景色 = System.Drawing.Color.Empty
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Location = New System.Drawing.Point(352, 76)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(92, 30)
        Me.cmdcancel.TabIndex = 9
        Me.cmdcancel.Text = "取消"
        '
        'txtmemo
        '
        Me.txtmemo.Location = New System.Drawing.Point(76, 101)
        Me.txtmemo.MaxLength = 20
        Me.txtmemo.Name = "txtmemo"
        Me.txtmemo.Size = New System.Drawing.Size(264, 21)
        Me.txtmemo.TabIndex = 7
        Me.txtmemo.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "备注："
        '
        'cmbbank
        '
        Me.cmbbank.Location = New System.Drawing.Point(196, 75)
        Me.cmbbank.Name = "cmbbank"
        Me.cmbbank.Size = New System.Drawing.Size(144, 20)
        Me.cmbbank.TabIndex = 6
        Me.cmbbank.Text = "请选择银行帐号"
        '
        'Rbank
        '
        Me.Rbank.Location = New System.Drawing.Point(132, 75)
        Me.Rbank.Name = "Rbank"
        Me.Rbank.Size = New System.Drawing.Size(77, 22)
        Me.Rbank.TabIndex = 5
        Me.Rbank.Text = "银行卡"
        '
        'Rcash
        '
        Me.Rcash.Checked = True
        Me.Rcash.Location = New System.Drawing.Point(80, 75)
        Me.Rcash.Name = "Rcash"
        Me.Rcash.Size = New System.Drawing.Size(62, 22)
        Me.Rcash.TabIndex = 4
        Me.Rcash.TabStop = True
        Me.Rcash.Text = "现金"
        '
        'lbltype
        '
        Me.lbltype.AutoSize = True
        Me.lbltype.Location = New System.Drawing.Point(10, 78)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(66, 17)
        Me.lbltype.TabIndex = 8
        Me.lbltype.Text = "支付方式："
        '
        'txtmoney
        '
        Me.txtmoney.Location = New System.Drawing.Point(248, 44)
        Me.txtmoney.MaxLength = 10
        Me.txtmoney.Name = "txtmoney"
        Me.txtmoney.Size = New System.Drawing.Size(92, 21)
        Me.txtmoney.TabIndex = 3
        Me.txtmoney.Text = ""
        '
        'cmbitem
        '
        Me.cmbitem.Location = New System.Drawing.Point(76, 45)
        Me.cmbitem.Name = "cmbitem"
        Me.cmbitem.Size = New System.Drawing.Size(92, 20)
        Me.cmbitem.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(208, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "金额："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "项目："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(196, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "操作员："
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 346)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(458, 18)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 5
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 458
        '
        'lvw1
        '
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvw1.ContextMenu = Me.cm1
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.Location = New System.Drawing.Point(0, 131)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(458, 215)
        Me.lvw1.TabIndex = 6
        Me.lvw1.TabStop = False
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日期"
        Me.ColumnHeader1.Width = 68
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "操作员"
        Me.ColumnHeader2.Width = 58
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "项目"
        Me.ColumnHeader3.Width = 65
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "金额"
        Me.ColumnHeader4.Width = 52
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "支付方式"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "备注"
        Me.ColumnHeader6.Width = 154
        '
        'cm1
        '
        Me.cm1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDEL})
        '
        'MenuDEL
        '
        Me.MenuDEL.Index = 0
        Me.MenuDEL.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuDEL.Text = "删除"
        '
        'FrmInOutLog
        '
        Me.AcceptButton = Me.cmdok
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(458, 364)
        Me.Controls.Add(Me.lvw1)
        Me.Controls.Add(Me.sta1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInOutLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmInOutLog"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
