Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.MM = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Menuuser = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuInOutItem = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuBankInfo = New System.Windows.Forms.MenuItem
        Me.MenuFund = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuSysLog = New System.Windows.Forms.MenuItem
        Me.MenuAutoStart = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuReset = New System.Windows.Forms.MenuItem
        Me.MenuMove = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuClose = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuInPlan = New System.Windows.Forms.MenuItem
        Me.MenuOutPlan = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuPubPlan = New System.Windows.Forms.MenuItem
        Me.NoteBook = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuAddIn = New System.Windows.Forms.MenuItem
        Me.MenuAddOut = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuInportOut = New System.Windows.Forms.MenuItem
        Me.MenuBankIn = New System.Windows.Forms.MenuItem
        Me.MenuBankOut = New System.Windows.Forms.MenuItem
        Me.MenuChange = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuFundIn = New System.Windows.Forms.MenuItem
        Me.MenuFundOut = New System.Windows.Forms.MenuItem
        Me.MenuLend = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuExcel = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuInAN = New System.Windows.Forms.MenuItem
        Me.MenuOutAN = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuInOutAN = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.Menuexplan = New System.Windows.Forms.MenuItem
        Me.Menuback = New System.Windows.Forms.MenuItem
        Me.Menuupdate = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.Mregiste = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.Mpceggs = New System.Windows.Forms.MenuItem
        Me.stamain = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.Tim1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.inreal7 = New System.Windows.Forms.Label
        Me.inreal6 = New System.Windows.Forms.Label
        Me.inreal5 = New System.Windows.Forms.Label
        Me.inreal4 = New System.Windows.Forms.Label
        Me.inreal3 = New System.Windows.Forms.Label
        Me.inreal2 = New System.Windows.Forms.Label
        Me.inreal1 = New System.Windows.Forms.Label
        Me.inplan7 = New System.Windows.Forms.Label
        Me.inplan6 = New System.Windows.Forms.Label
        Me.inplan5 = New System.Windows.Forms.Label
        Me.inplan4 = New System.Windows.Forms.Label
        Me.inplan3 = New System.Windows.Forms.Label
        Me.inplan2 = New System.Windows.Forms.Label
        Me.inplan1 = New System.Windows.Forms.Label
        Me.inname7 = New System.Windows.Forms.Label
        Me.inname6 = New System.Windows.Forms.Label
        Me.instatus = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.inmonth = New System.Windows.Forms.ComboBox
        Me.inname5 = New System.Windows.Forms.Label
        Me.inname4 = New System.Windows.Forms.Label
        Me.inname3 = New System.Windows.Forms.Label
        Me.inname2 = New System.Windows.Forms.Label
        Me.inname1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.fund = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.bank = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cash = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.total = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.gb2 = New System.Windows.Forms.GroupBox
        Me.outreal7 = New System.Windows.Forms.Label
        Me.outreal6 = New System.Windows.Forms.Label
        Me.outreal5 = New System.Windows.Forms.Label
        Me.outreal4 = New System.Windows.Forms.Label
        Me.outreal3 = New System.Windows.Forms.Label
        Me.outreal2 = New System.Windows.Forms.Label
        Me.outreal1 = New System.Windows.Forms.Label
        Me.outplan7 = New System.Windows.Forms.Label
        Me.outplan6 = New System.Windows.Forms.Label
        Me.outplan5 = New System.Windows.Forms.Label
        Me.outplan4 = New System.Windows.Forms.Label
        Me.outplan3 = New System.Windows.Forms.Label
        Me.outplan2 = New System.Windows.Forms.Label
        Me.outplan1 = New System.Windows.Forms.Label
        Me.outname7 = New System.Windows.Forms.Label
        Me.outname6 = New System.Windows.Forms.Label
        Me.outstatus = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.outmonth = New System.Windows.Forms.ComboBox
        Me.outname5 = New System.Windows.Forms.Label
        Me.outname4 = New System.Windows.Forms.Label
        Me.outname3 = New System.Windows.Forms.Label
        Me.outname2 = New System.Windows.Forms.Label
        Me.outname1 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TimRegiste = New System.Windows.Forms.Timer(Me.components)
        Me.lnkGet = New System.Windows.Forms.LinkLabel
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MM
        '
        Me.MM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menuuser, Me.MenuItem14, Me.MenuItem13, Me.MenuSysLog, Me.MenuAutoStart, Me.MenuItem6, Me.MenuItem10, Me.MenuItem7, Me.MenuItem11, Me.MenuClose})
        Me.MenuItem1.Text = "系统管理(&S)"
        '
        'Menuuser
        '
        Me.Menuuser.Index = 0
        Me.Menuuser.Text = "用户管理"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInOutItem, Me.MenuItem20, Me.MenuItem17, Me.MenuBankInfo, Me.MenuFund})
        Me.MenuItem14.Text = "基本資料"
        '
        'MenuInOutItem
        '
        Me.MenuInOutItem.Index = 0
        Me.MenuInOutItem.Text = "收支项目"
        '
        'MenuItem20
        '
        Me.MenuItem20.Enabled = False
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "汇率管理"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "-"
        '
        'MenuBankInfo
        '
        Me.MenuBankInfo.Index = 3
        Me.MenuBankInfo.Text = "银行帐户"
        '
        'MenuFund
        '
        Me.MenuFund.Index = 4
        Me.MenuFund.Text = "证券资料"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "-"
        '
        'MenuSysLog
        '
        Me.MenuSysLog.Index = 3
        Me.MenuSysLog.Text = "系统日志"
        '
        'MenuAutoStart
        '
        Me.MenuAutoStart.Index = 4
        Me.MenuAutoStart.Text = "开机启动"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 6
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuReset, Me.MenuMove})
        Me.MenuItem10.Text = "数据操作"
        '
        'MenuReset
        '
        Me.MenuReset.Index = 0
        Me.MenuReset.Text = "数据重置"
        '
        'MenuMove
        '
        Me.MenuMove.Index = 1
        Me.MenuMove.Text = "数据迁移"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 7
        Me.MenuItem7.Text = "备份恢复"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 8
        Me.MenuItem11.Text = "-"
        '
        'MenuClose
        '
        Me.MenuClose.Index = 9
        Me.MenuClose.Text = "关闭系统"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInPlan, Me.MenuOutPlan, Me.MenuItem15, Me.MenuPubPlan, Me.NoteBook})
        Me.MenuItem2.Text = "财务计划(&P)"
        '
        'MenuInPlan
        '
        Me.MenuInPlan.Index = 0
        Me.MenuInPlan.Text = "收入预算"
        '
        'MenuOutPlan
        '
        Me.MenuOutPlan.Index = 1
        Me.MenuOutPlan.Text = "支出预算"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "-"
        '
        'MenuPubPlan
        '
        Me.MenuPubPlan.Index = 3
        Me.MenuPubPlan.Text = "预算分配"
        '
        'NoteBook
        '
        Me.NoteBook.Index = 4
        Me.NoteBook.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.NoteBook.Text = "小记事本"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAddIn, Me.MenuAddOut, Me.MenuItem16, Me.MenuInportOut, Me.MenuItem12, Me.MenuLend, Me.MenuItem9, Me.MenuExcel})
        Me.MenuItem3.Text = "流水帐(&L)"
        '
        'MenuAddIn
        '
        Me.MenuAddIn.Index = 0
        Me.MenuAddIn.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuAddIn.Text = "收入登记"
        '
        'MenuAddOut
        '
        Me.MenuAddOut.Index = 1
        Me.MenuAddOut.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.MenuAddOut.Text = "支出登记"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = "-"
        '
        'MenuInportOut
        '
        Me.MenuInportOut.Index = 3
        Me.MenuInportOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuBankIn, Me.MenuBankOut, Me.MenuChange})
        Me.MenuInportOut.Text = "银行帐户"
        '
        'MenuBankIn
        '
        Me.MenuBankIn.Index = 0
        Me.MenuBankIn.Text = "存款"
        '
        'MenuBankOut
        '
        Me.MenuBankOut.Index = 1
        Me.MenuBankOut.Text = "取款"
        '
        'MenuChange
        '
        Me.MenuChange.Index = 2
        Me.MenuChange.Text = "转帐"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 4
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFundIn, Me.MenuFundOut})
        Me.MenuItem12.Text = "证券交易"
        '
        'MenuFundIn
        '
        Me.MenuFundIn.Index = 0
        Me.MenuFundIn.Text = "买入"
        '
        'MenuFundOut
        '
        Me.MenuFundOut.Index = 1
        Me.MenuFundOut.Text = "卖出"
        '
        'MenuLend
        '
        Me.MenuLend.Index = 5
        Me.MenuLend.Text = "借帐管理"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "-"
        '
        'MenuExcel
        '
        Me.MenuExcel.Index = 7
        Me.MenuExcel.Text = "Excel导入"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuInAN, Me.MenuOutAN, Me.MenuItem21, Me.MenuInOutAN, Me.MenuItem8})
        Me.MenuItem4.Text = "财务汇总(&T)"
        '
        'MenuInAN
        '
        Me.MenuInAN.Index = 0
        Me.MenuInAN.Text = "收入统计"
        '
        'MenuOutAN
        '
        Me.MenuOutAN.Index = 1
        Me.MenuOutAN.Text = "支出统计"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 2
        Me.MenuItem21.Text = "-"
        '
        'MenuInOutAN
        '
        Me.MenuInOutAN.Index = 3
        Me.MenuInOutAN.Text = "收入分析"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "支出分析"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menuexplan, Me.Menuback, Me.Menuupdate, Me.MenuItem19, Me.Mregiste, Me.MenuItem18, Me.Mpceggs})
        Me.MenuItem5.Text = "帮助(&H)"
        '
        'Menuexplan
        '
        Me.Menuexplan.Index = 0
        Me.Menuexplan.Text = "使用说明"
        '
        'Menuback
        '
        Me.Menuback.Index = 1
        Me.Menuback.Text = "意见反馈"
        '
        'Menuupdate
        '
        Me.Menuupdate.Index = 2
        Me.Menuupdate.Text = "下载升级"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 3
        Me.MenuItem19.Text = "-"
        '
        'Mregiste
        '
        Me.Mregiste.Index = 4
        Me.Mregiste.Text = "软件注册"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 5
        Me.MenuItem18.Text = "关于软件"
        '
        'Mpceggs
        '
        Me.Mpceggs.Index = 6
        Me.Mpceggs.Text = "注册PC蛋蛋"
        '
        'stamain
        '
        Me.stamain.Location = New System.Drawing.Point(0, 571)
        Me.stamain.Name = "stamain"
        Me.stamain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.stamain.ShowPanels = True
        Me.stamain.Size = New System.Drawing.Size(678, 20)
        Me.stamain.SizingGrip = False
        Me.stamain.TabIndex = 0
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Text = "当前用户"
        Me.StatusBarPanel1.Width = 70
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Text = "日期"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Text = "时间"
        Me.StatusBarPanel3.Width = 91
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel4.Text = "版权所有，蓝杉开发组！   免费软件，欢迎传播！"
        Me.StatusBarPanel4.Width = 417
        '
        'P1
        '
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P1.Dock = System.Windows.Forms.DockStyle.Top
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(678, 104)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P1.TabIndex = 1
        Me.P1.TabStop = False
        '
        'Tim1
        '
        Me.Tim1.Interval = 1000
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.inreal7)
        Me.gb1.Controls.Add(Me.inreal6)
        Me.gb1.Controls.Add(Me.inreal5)
        Me.gb1.Controls.Add(Me.inreal4)
        Me.gb1.Controls.Add(Me.inreal3)
        Me.gb1.Controls.Add(Me.inreal2)
        Me.gb1.Controls.Add(Me.inreal1)
        Me.gb1.Controls.Add(Me.inplan7)
        Me.gb1.Controls.Add(Me.inplan6)
        Me.gb1.Controls.Add(Me.inplan5)
        Me.gb1.Controls.Add(Me.inplan4)
        Me.gb1.Controls.Add(Me.inplan3)
        Me.gb1.Controls.Add(Me.inplan2)
        Me.gb1.Controls.Add(Me.inplan1)
        Me.gb1.Controls.Add(Me.inname7)
        Me.gb1.Controls.Add(Me.inname6)
        Me.gb1.Controls.Add(Me.instatus)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.Label10)
        Me.gb1.Controls.Add(Me.inmonth)
        Me.gb1.Controls.Add(Me.inname5)
        Me.gb1.Controls.Add(Me.inname4)
        Me.gb1.Controls.Add(Me.inname3)
        Me.gb1.Controls.Add(Me.inname2)
        Me.gb1.Controls.Add(Me.inname1)
        Me.gb1.Controls.Add(Me.Label4)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.gb1.Location = New System.Drawing.Point(12, 114)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(322, 351)
        Me.gb1.TabIndex = 2
        Me.gb1.TabStop = False
        Me.gb1.Text = "收入部分"
        '
        'inreal7
        '
        Me.inreal7.BackColor = System.Drawing.SystemColors.Control
        Me.inreal7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal7.Location = New System.Drawing.Point(229, 254)
        Me.inreal7.Name = "inreal7"
        Me.inreal7.Size = New System.Drawing.Size(67, 19)
        Me.inreal7.TabIndex = 29
        Me.inreal7.Text = "200"
        Me.inreal7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal6
        '
        Me.inreal6.BackColor = System.Drawing.SystemColors.Control
        Me.inreal6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal6.Location = New System.Drawing.Point(229, 224)
        Me.inreal6.Name = "inreal6"
        Me.inreal6.Size = New System.Drawing.Size(67, 19)
        Me.inreal6.TabIndex = 28
        Me.inreal6.Text = "200"
        Me.inreal6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal5
        '
        Me.inreal5.BackColor = System.Drawing.SystemColors.Control
        Me.inreal5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal5.Location = New System.Drawing.Point(229, 194)
        Me.inreal5.Name = "inreal5"
        Me.inreal5.Size = New System.Drawing.Size(67, 19)
        Me.inreal5.TabIndex = 27
        Me.inreal5.Text = "200"
        Me.inreal5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal4
        '
        Me.inreal4.BackColor = System.Drawing.SystemColors.Control
        Me.inreal4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal4.Location = New System.Drawing.Point(229, 164)
        Me.inreal4.Name = "inreal4"
        Me.inreal4.Size = New System.Drawing.Size(67, 19)
        Me.inreal4.TabIndex = 26
        Me.inreal4.Text = "200"
        Me.inreal4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal3
        '
        Me.inreal3.BackColor = System.Drawing.SystemColors.Control
        Me.inreal3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal3.Location = New System.Drawing.Point(229, 134)
        Me.inreal3.Name = "inreal3"
        Me.inreal3.Size = New System.Drawing.Size(67, 19)
        Me.inreal3.TabIndex = 25
        Me.inreal3.Text = "200"
        Me.inreal3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal2
        '
        Me.inreal2.BackColor = System.Drawing.SystemColors.Control
        Me.inreal2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal2.Location = New System.Drawing.Point(229, 105)
        Me.inreal2.Name = "inreal2"
        Me.inreal2.Size = New System.Drawing.Size(67, 18)
        Me.inreal2.TabIndex = 24
        Me.inreal2.Text = "200"
        Me.inreal2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inreal1
        '
        Me.inreal1.BackColor = System.Drawing.SystemColors.Control
        Me.inreal1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inreal1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inreal1.Location = New System.Drawing.Point(229, 75)
        Me.inreal1.Name = "inreal1"
        Me.inreal1.Size = New System.Drawing.Size(67, 18)
        Me.inreal1.TabIndex = 23
        Me.inreal1.Text = "500"
        Me.inreal1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan7
        '
        Me.inplan7.BackColor = System.Drawing.SystemColors.Control
        Me.inplan7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan7.Location = New System.Drawing.Point(150, 254)
        Me.inplan7.Name = "inplan7"
        Me.inplan7.Size = New System.Drawing.Size(67, 19)
        Me.inplan7.TabIndex = 22
        Me.inplan7.Text = "200"
        Me.inplan7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan6
        '
        Me.inplan6.BackColor = System.Drawing.SystemColors.Control
        Me.inplan6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan6.Location = New System.Drawing.Point(150, 224)
        Me.inplan6.Name = "inplan6"
        Me.inplan6.Size = New System.Drawing.Size(67, 19)
        Me.inplan6.TabIndex = 21
        Me.inplan6.Text = "200"
        Me.inplan6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan5
        '
        Me.inplan5.BackColor = System.Drawing.SystemColors.Control
        Me.inplan5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan5.Location = New System.Drawing.Point(150, 194)
        Me.inplan5.Name = "inplan5"
        Me.inplan5.Size = New System.Drawing.Size(67, 19)
        Me.inplan5.TabIndex = 20
        Me.inplan5.Text = "200"
        Me.inplan5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan4
        '
        Me.inplan4.BackColor = System.Drawing.SystemColors.Control
        Me.inplan4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan4.Location = New System.Drawing.Point(150, 164)
        Me.inplan4.Name = "inplan4"
        Me.inplan4.Size = New System.Drawing.Size(67, 19)
        Me.inplan4.TabIndex = 19
        Me.inplan4.Text = "200"
        Me.inplan4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan3
        '
        Me.inplan3.BackColor = System.Drawing.SystemColors.Control
        Me.inplan3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan3.Location = New System.Drawing.Point(150, 134)
        Me.inplan3.Name = "inplan3"
        Me.inplan3.Size = New System.Drawing.Size(67, 19)
        Me.inplan3.TabIndex = 18
        Me.inplan3.Text = "200"
        Me.inplan3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan2
        '
        Me.inplan2.BackColor = System.Drawing.SystemColors.Control
        Me.inplan2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan2.Location = New System.Drawing.Point(150, 105)
        Me.inplan2.Name = "inplan2"
        Me.inplan2.Size = New System.Drawing.Size(67, 18)
        Me.inplan2.TabIndex = 17
        Me.inplan2.Text = "200"
        Me.inplan2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inplan1
        '
        Me.inplan1.BackColor = System.Drawing.SystemColors.Control
        Me.inplan1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inplan1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inplan1.Location = New System.Drawing.Point(150, 75)
        Me.inplan1.Name = "inplan1"
        Me.inplan1.Size = New System.Drawing.Size(67, 18)
        Me.inplan1.TabIndex = 16
        Me.inplan1.Text = "300"
        Me.inplan1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'inname7
        '
        Me.inname7.BackColor = System.Drawing.SystemColors.Control
        Me.inname7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname7.Location = New System.Drawing.Point(12, 254)
        Me.inname7.Name = "inname7"
        Me.inname7.Size = New System.Drawing.Size(116, 19)
        Me.inname7.TabIndex = 15
        Me.inname7.Text = "工资收入："
        Me.inname7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname6
        '
        Me.inname6.BackColor = System.Drawing.SystemColors.Control
        Me.inname6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname6.Location = New System.Drawing.Point(12, 224)
        Me.inname6.Name = "inname6"
        Me.inname6.Size = New System.Drawing.Size(116, 19)
        Me.inname6.TabIndex = 14
        Me.inname6.Text = "工资收入："
        Me.inname6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'instatus
        '
        Me.instatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.instatus.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.instatus.ForeColor = System.Drawing.Color.White
        Me.instatus.Location = New System.Drawing.Point(5, 287)
        Me.instatus.Name = "instatus"
        Me.instatus.Size = New System.Drawing.Size(310, 23)
        Me.instatus.TabIndex = 13
        Me.instatus.Text = "总收入：33333元，超出预算4443元"
        Me.instatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(11, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 2)
        Me.Label11.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(91, 325)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 21)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "月份："
        '
        'inmonth
        '
        Me.inmonth.Location = New System.Drawing.Point(158, 321)
        Me.inmonth.Name = "inmonth"
        Me.inmonth.Size = New System.Drawing.Size(130, 23)
        Me.inmonth.TabIndex = 10
        '
        'inname5
        '
        Me.inname5.BackColor = System.Drawing.SystemColors.Control
        Me.inname5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname5.Location = New System.Drawing.Point(12, 194)
        Me.inname5.Name = "inname5"
        Me.inname5.Size = New System.Drawing.Size(116, 19)
        Me.inname5.TabIndex = 9
        Me.inname5.Text = "工资收入："
        Me.inname5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname4
        '
        Me.inname4.BackColor = System.Drawing.SystemColors.Control
        Me.inname4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname4.Location = New System.Drawing.Point(12, 164)
        Me.inname4.Name = "inname4"
        Me.inname4.Size = New System.Drawing.Size(116, 19)
        Me.inname4.TabIndex = 8
        Me.inname4.Text = "工资收入："
        Me.inname4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname3
        '
        Me.inname3.BackColor = System.Drawing.SystemColors.Control
        Me.inname3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname3.Location = New System.Drawing.Point(12, 134)
        Me.inname3.Name = "inname3"
        Me.inname3.Size = New System.Drawing.Size(116, 19)
        Me.inname3.TabIndex = 7
        Me.inname3.Text = "工资收入："
        Me.inname3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname2
        '
        Me.inname2.BackColor = System.Drawing.SystemColors.Control
        Me.inname2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname2.Location = New System.Drawing.Point(12, 105)
        Me.inname2.Name = "inname2"
        Me.inname2.Size = New System.Drawing.Size(116, 19)
        Me.inname2.TabIndex = 6
        Me.inname2.Text = "工资收入："
        Me.inname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'inname1
        '
        Me.inname1.BackColor = System.Drawing.SystemColors.Control
        Me.inname1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.inname1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inname1.Location = New System.Drawing.Point(12, 75)
        Me.inname1.Name = "inname1"
        Me.inname1.Size = New System.Drawing.Size(116, 19)
        Me.inname1.TabIndex = 5
        Me.inname1.Text = "工资收入："
        Me.inname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(11, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 2)
        Me.Label4.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(248, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "实际"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "预算"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(51, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "项目名称"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.fund)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.bank)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cash)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.total)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 476)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(654, 83)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "资产状况      单位：元人民币"
        '
        'fund
        '
        Me.fund.BackColor = System.Drawing.SystemColors.Control
        Me.fund.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fund.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fund.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fund.Location = New System.Drawing.Point(573, 30)
        Me.fund.Name = "fund"
        Me.fund.Size = New System.Drawing.Size(74, 27)
        Me.fund.TabIndex = 23
        Me.fund.Text = "30000001"
        Me.fund.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(518, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 23)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "证券："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bank
        '
        Me.bank.BackColor = System.Drawing.SystemColors.Control
        Me.bank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bank.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bank.Location = New System.Drawing.Point(422, 30)
        Me.bank.Name = "bank"
        Me.bank.Size = New System.Drawing.Size(77, 27)
        Me.bank.TabIndex = 21
        Me.bank.Text = "30000001"
        Me.bank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(368, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 23)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "存款："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cash
        '
        Me.cash.BackColor = System.Drawing.SystemColors.Control
        Me.cash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cash.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cash.Location = New System.Drawing.Point(271, 30)
        Me.cash.Name = "cash"
        Me.cash.Size = New System.Drawing.Size(76, 27)
        Me.cash.TabIndex = 19
        Me.cash.Text = "30000001"
        Me.cash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(216, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 23)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "现金："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'total
        '
        Me.total.BackColor = System.Drawing.SystemColors.Control
        Me.total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.total.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.Red
        Me.total.Location = New System.Drawing.Point(90, 30)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(98, 27)
        Me.total.TabIndex = 17
        Me.total.Text = "30000001"
        Me.total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("PMingLiU", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(5, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 26)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "总资产："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.outreal7)
        Me.gb2.Controls.Add(Me.outreal6)
        Me.gb2.Controls.Add(Me.outreal5)
        Me.gb2.Controls.Add(Me.outreal4)
        Me.gb2.Controls.Add(Me.outreal3)
        Me.gb2.Controls.Add(Me.outreal2)
        Me.gb2.Controls.Add(Me.outreal1)
        Me.gb2.Controls.Add(Me.outplan7)
        Me.gb2.Controls.Add(Me.outplan6)
        Me.gb2.Controls.Add(Me.outplan5)
        Me.gb2.Controls.Add(Me.outplan4)
        Me.gb2.Controls.Add(Me.outplan3)
        Me.gb2.Controls.Add(Me.outplan2)
        Me.gb2.Controls.Add(Me.outplan1)
        Me.gb2.Controls.Add(Me.outname7)
        Me.gb2.Controls.Add(Me.outname6)
        Me.gb2.Controls.Add(Me.outstatus)
        Me.gb2.Controls.Add(Me.Label25)
        Me.gb2.Controls.Add(Me.Label26)
        Me.gb2.Controls.Add(Me.outmonth)
        Me.gb2.Controls.Add(Me.outname5)
        Me.gb2.Controls.Add(Me.outname4)
        Me.gb2.Controls.Add(Me.outname3)
        Me.gb2.Controls.Add(Me.outname2)
        Me.gb2.Controls.Add(Me.outname1)
        Me.gb2.Controls.Add(Me.Label32)
        Me.gb2.Controls.Add(Me.Label33)
        Me.gb2.Controls.Add(Me.Label34)
        Me.gb2.Controls.Add(Me.Label35)
        Me.gb2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.gb2.Location = New System.Drawing.Point(345, 114)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(322, 351)
        Me.gb2.TabIndex = 5
        Me.gb2.TabStop = False
        Me.gb2.Text = "支出部分"
        '
        'outreal7
        '
        Me.outreal7.BackColor = System.Drawing.SystemColors.Control
        Me.outreal7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal7.ForeColor = System.Drawing.Color.Blue
        Me.outreal7.Location = New System.Drawing.Point(235, 254)
        Me.outreal7.Name = "outreal7"
        Me.outreal7.Size = New System.Drawing.Size(67, 19)
        Me.outreal7.TabIndex = 29
        Me.outreal7.Text = "200"
        Me.outreal7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal6
        '
        Me.outreal6.BackColor = System.Drawing.SystemColors.Control
        Me.outreal6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal6.ForeColor = System.Drawing.Color.Blue
        Me.outreal6.Location = New System.Drawing.Point(235, 224)
        Me.outreal6.Name = "outreal6"
        Me.outreal6.Size = New System.Drawing.Size(67, 19)
        Me.outreal6.TabIndex = 28
        Me.outreal6.Text = "200"
        Me.outreal6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal5
        '
        Me.outreal5.BackColor = System.Drawing.SystemColors.Control
        Me.outreal5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal5.ForeColor = System.Drawing.Color.Blue
        Me.outreal5.Location = New System.Drawing.Point(235, 194)
        Me.outreal5.Name = "outreal5"
        Me.outreal5.Size = New System.Drawing.Size(67, 19)
        Me.outreal5.TabIndex = 27
        Me.outreal5.Text = "200"
        Me.outreal5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal4
        '
        Me.outreal4.BackColor = System.Drawing.SystemColors.Control
        Me.outreal4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal4.ForeColor = System.Drawing.Color.Blue
        Me.outreal4.Location = New System.Drawing.Point(235, 164)
        Me.outreal4.Name = "outreal4"
        Me.outreal4.Size = New System.Drawing.Size(67, 19)
        Me.outreal4.TabIndex = 26
        Me.outreal4.Text = "200"
        Me.outreal4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal3
        '
        Me.outreal3.BackColor = System.Drawing.SystemColors.Control
        Me.outreal3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal3.ForeColor = System.Drawing.Color.Blue
        Me.outreal3.Location = New System.Drawing.Point(235, 134)
        Me.outreal3.Name = "outreal3"
        Me.outreal3.Size = New System.Drawing.Size(67, 19)
        Me.outreal3.TabIndex = 25
        Me.outreal3.Text = "200"
        Me.outreal3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal2
        '
        Me.outreal2.BackColor = System.Drawing.SystemColors.Control
        Me.outreal2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal2.ForeColor = System.Drawing.Color.Blue
        Me.outreal2.Location = New System.Drawing.Point(235, 105)
        Me.outreal2.Name = "outreal2"
        Me.outreal2.Size = New System.Drawing.Size(67, 18)
        Me.outreal2.TabIndex = 24
        Me.outreal2.Text = "200"
        Me.outreal2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outreal1
        '
        Me.outreal1.BackColor = System.Drawing.SystemColors.Control
        Me.outreal1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outreal1.ForeColor = System.Drawing.Color.Blue
        Me.outreal1.Location = New System.Drawing.Point(235, 75)
        Me.outreal1.Name = "outreal1"
        Me.outreal1.Size = New System.Drawing.Size(67, 18)
        Me.outreal1.TabIndex = 23
        Me.outreal1.Text = "500"
        Me.outreal1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan7
        '
        Me.outplan7.BackColor = System.Drawing.SystemColors.Control
        Me.outplan7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan7.ForeColor = System.Drawing.Color.Blue
        Me.outplan7.Location = New System.Drawing.Point(159, 254)
        Me.outplan7.Name = "outplan7"
        Me.outplan7.Size = New System.Drawing.Size(67, 19)
        Me.outplan7.TabIndex = 22
        Me.outplan7.Text = "200"
        Me.outplan7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan6
        '
        Me.outplan6.BackColor = System.Drawing.SystemColors.Control
        Me.outplan6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan6.ForeColor = System.Drawing.Color.Blue
        Me.outplan6.Location = New System.Drawing.Point(159, 224)
        Me.outplan6.Name = "outplan6"
        Me.outplan6.Size = New System.Drawing.Size(67, 19)
        Me.outplan6.TabIndex = 21
        Me.outplan6.Text = "200"
        Me.outplan6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan5
        '
        Me.outplan5.BackColor = System.Drawing.SystemColors.Control
        Me.outplan5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan5.ForeColor = System.Drawing.Color.Blue
        Me.outplan5.Location = New System.Drawing.Point(159, 194)
        Me.outplan5.Name = "outplan5"
        Me.outplan5.Size = New System.Drawing.Size(67, 19)
        Me.outplan5.TabIndex = 20
        Me.outplan5.Text = "200"
        Me.outplan5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan4
        '
        Me.outplan4.BackColor = System.Drawing.SystemColors.Control
        Me.outplan4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan4.ForeColor = System.Drawing.Color.Blue
        Me.outplan4.Location = New System.Drawing.Point(159, 164)
        Me.outplan4.Name = "outplan4"
        Me.outplan4.Size = New System.Drawing.Size(67, 19)
        Me.outplan4.TabIndex = 19
        Me.outplan4.Text = "200"
        Me.outplan4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan3
        '
        Me.outplan3.BackColor = System.Drawing.SystemColors.Control
        Me.outplan3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan3.ForeColor = System.Drawing.Color.Blue
        Me.outplan3.Location = New System.Drawing.Point(159, 134)
        Me.outplan3.Name = "outplan3"
        Me.outplan3.Size = New System.Drawing.Size(67, 19)
        Me.outplan3.TabIndex = 18
        Me.outplan3.Text = "200"
        Me.outplan3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan2
        '
        Me.outplan2.BackColor = System.Drawing.SystemColors.Control
        Me.outplan2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan2.ForeColor = System.Drawing.Color.Blue
        Me.outplan2.Location = New System.Drawing.Point(159, 105)
        Me.outplan2.Name = "outplan2"
        Me.outplan2.Size = New System.Drawing.Size(67, 18)
        Me.outplan2.TabIndex = 17
        Me.outplan2.Text = "200"
        Me.outplan2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outplan1
        '
        Me.outplan1.BackColor = System.Drawing.SystemColors.Control
        Me.outplan1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outplan1.ForeColor = System.Drawing.Color.Blue
        Me.outplan1.Location = New System.Drawing.Point(159, 75)
        Me.outplan1.Name = "outplan1"
        Me.outplan1.Size = New System.Drawing.Size(67, 18)
        Me.outplan1.TabIndex = 16
        Me.outplan1.Text = "300"
        Me.outplan1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'outname7
        '
        Me.outname7.BackColor = System.Drawing.SystemColors.Control
        Me.outname7.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname7.ForeColor = System.Drawing.Color.Blue
        Me.outname7.Location = New System.Drawing.Point(12, 254)
        Me.outname7.Name = "outname7"
        Me.outname7.Size = New System.Drawing.Size(116, 19)
        Me.outname7.TabIndex = 15
        Me.outname7.Text = "工资收入："
        Me.outname7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname6
        '
        Me.outname6.BackColor = System.Drawing.SystemColors.Control
        Me.outname6.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname6.ForeColor = System.Drawing.Color.Blue
        Me.outname6.Location = New System.Drawing.Point(12, 224)
        Me.outname6.Name = "outname6"
        Me.outname6.Size = New System.Drawing.Size(116, 19)
        Me.outname6.TabIndex = 14
        Me.outname6.Text = "工资收入："
        Me.outname6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outstatus
        '
        Me.outstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.outstatus.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outstatus.ForeColor = System.Drawing.Color.White
        Me.outstatus.Location = New System.Drawing.Point(5, 287)
        Me.outstatus.Name = "outstatus"
        Me.outstatus.Size = New System.Drawing.Size(310, 23)
        Me.outstatus.TabIndex = 13
        Me.outstatus.Text = "总支出：35624元，少支出：632元"
        Me.outstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(19, 280)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(300, 2)
        Me.Label25.TabIndex = 12
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(91, 325)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 21)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "月份："
        '
        'outmonth
        '
        Me.outmonth.Location = New System.Drawing.Point(158, 321)
        Me.outmonth.Name = "outmonth"
        Me.outmonth.Size = New System.Drawing.Size(130, 23)
        Me.outmonth.TabIndex = 10
        '
        'outname5
        '
        Me.outname5.BackColor = System.Drawing.SystemColors.Control
        Me.outname5.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname5.ForeColor = System.Drawing.Color.Blue
        Me.outname5.Location = New System.Drawing.Point(12, 194)
        Me.outname5.Name = "outname5"
        Me.outname5.Size = New System.Drawing.Size(116, 19)
        Me.outname5.TabIndex = 9
        Me.outname5.Text = "工资收入："
        Me.outname5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname4
        '
        Me.outname4.BackColor = System.Drawing.SystemColors.Control
        Me.outname4.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname4.ForeColor = System.Drawing.Color.Blue
        Me.outname4.Location = New System.Drawing.Point(12, 164)
        Me.outname4.Name = "outname4"
        Me.outname4.Size = New System.Drawing.Size(116, 19)
        Me.outname4.TabIndex = 8
        Me.outname4.Text = "工资收入："
        Me.outname4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname3
        '
        Me.outname3.BackColor = System.Drawing.SystemColors.Control
        Me.outname3.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname3.ForeColor = System.Drawing.Color.Blue
        Me.outname3.Location = New System.Drawing.Point(12, 134)
        Me.outname3.Name = "outname3"
        Me.outname3.Size = New System.Drawing.Size(116, 19)
        Me.outname3.TabIndex = 7
        Me.outname3.Text = "工资收入："
        Me.outname3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname2
        '
        Me.outname2.BackColor = System.Drawing.SystemColors.Control
        Me.outname2.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname2.ForeColor = System.Drawing.Color.Blue
        Me.outname2.Location = New System.Drawing.Point(12, 105)
        Me.outname2.Name = "outname2"
        Me.outname2.Size = New System.Drawing.Size(116, 19)
        Me.outname2.TabIndex = 6
        Me.outname2.Text = "工资收入："
        Me.outname2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'outname1
        '
        Me.outname1.BackColor = System.Drawing.SystemColors.Control
        Me.outname1.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.outname1.ForeColor = System.Drawing.Color.Blue
        Me.outname1.Location = New System.Drawing.Point(12, 75)
        Me.outname1.Name = "outname1"
        Me.outname1.Size = New System.Drawing.Size(116, 19)
        Me.outname1.TabIndex = 5
        Me.outname1.Text = "工资收入："
        Me.outname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(14, 52)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 2)
        Me.Label32.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label33.Location = New System.Drawing.Point(253, 34)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 21)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "实际"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label34.Location = New System.Drawing.Point(176, 34)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 21)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "预算"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("PMingLiU", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label35.Location = New System.Drawing.Point(53, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(68, 21)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "项目名称"
        '
        'TimRegiste
        '
        Me.TimRegiste.Interval = 10000
        '
        'lnkGet
        '
        Me.lnkGet.AutoSize = True
        Me.lnkGet.BackColor = System.Drawing.Color.Salmon
        Me.lnkGet.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkGet.Location = New System.Drawing.Point(500, 88)
        Me.lnkGet.Name = "lnkGet"
        Me.lnkGet.Size = New System.Drawing.Size(177, 17)
        Me.lnkGet.TabIndex = 6
        Me.lnkGet.TabStop = True
        Me.lnkGet.Text = "在线联系作者索取自动答题助手"
        Me.lnkGet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainForm
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(678, 591)
        Me.Controls.Add(Me.lnkGet)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.stamain)
        Me.Controls.Add(Me.P1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MM
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "家庭财务小管家  V2.5"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
