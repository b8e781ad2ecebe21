Partial Class FrmInOut_Any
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Mschart As AxMSChart20Lib.AxMSChart
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtfrom As DateText.DateTxt
    Friend WithEvents dtto As DateText.DateTxt
    Friend WithEvents lblcaption As System.Windows.Forms.Label
    Friend WithEvents cmbstart As System.Windows.Forms.Button
    Friend WithEvents cmbitem As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbstyle As System.Windows.Forms.ComboBox
    Friend WithEvents Rmonth As System.Windows.Forms.RadioButton
    Friend WithEvents Rdate As System.Windows.Forms.RadioButton

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmInOut_Any))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Rdate = New System.Windows.Forms.RadioButton
        Me.Rmonth = New System.Windows.Forms.RadioButton
        Me.cmbstyle = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbstart = New System.Windows.Forms.Button
        Me.gb2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtfrom = New DateText.DateTxt
        Me.dtto = New DateText.DateTxt
        Me.cmbitem = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Mschart = New AxMSChart20Lib.AxMSChart
        Me.lblcaption = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.gb2.SuspendLayout()
        CType(Me.Mschart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rdate)
        Me.GroupBox1.Controls.Add(Me.Rmonth)
        Me.GroupBox1.Controls.Add(Me.cmbstyle)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbstart)
        Me.GroupBox1.Controls.Add(Me.gb2)
        Me.GroupBox1.Controls.Add(Me.cmbitem)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1028, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Rdate
        '
        Me.Rdate.Checked = True
        Me.Rdate.Location = New System.Drawing.Point(124, 30)
        Me.Rdate.Name = "Rdate"
        Me.Rdate.Size = New System.Drawing.Size(91, 22)
        Me.Rdate.TabIndex = 15
        Me.Rdate.TabStop = True
        Me.Rdate.Text = "选择日期"
        '
        'Rmonth
        '
        Me.Rmonth.Location = New System.Drawing.Point(17, 30)
        Me.Rmonth.Name = "Rmonth"
        Me.Rmonth.Size = New System.Drawing.Size(105, 22)
        Me.Rmonth.TabIndex = 14
        Me.Rmonth.Text = "全部月份"
        '
        'cmbstyle
        '
        Me.cmbstyle.Items.AddRange(New Object() {"2D柱形图", "2D折线图", "2D区域图"})
        Me.cmbstyle.Location = New System.Drawing.Point(924, 28)
        Me.cmbstyle.Name = "cmbstyle"
        Me.cmbstyle.Size = New System.Drawing.Size(96, 20)
        Me.cmbstyle.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(860, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "图表样式："
        '
        'cmbstart
        '
        Me.cmbstart.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbstart.Location = New System.Drawing.Point(524, 26)
        Me.cmbstart.Name = "cmbstart"
        Me.cmbstart.Size = New System.Drawing.Size(106, 26)
        Me.cmbstart.TabIndex = 10
        Me.cmbstart.Text = "取得数据"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.Label3)
        Me.gb2.Controls.Add(Me.Label4)
        Me.gb2.Controls.Add(Me.dtfrom)
        Me.gb2.Controls.Add(Me.dtto)
        Me.gb2.Location = New System.Drawing.Point(217, 19)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(293, 39)
        Me.gb2.TabIndex = 9
        Me.gb2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(149, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "到"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "从"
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
        'cmbitem
        '
        Me.cmbitem.Items.AddRange(New Object() {"全部项目"})
        Me.cmbitem.Location = New System.Drawing.Point(736, 28)
        Me.cmbitem.Name = "cmbitem"
        Me.cmbitem.Size = New System.Drawing.Size(110, 20)
        Me.cmbitem.TabIndex = 3
        Me.cmbitem.Text = "请选择项目"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(672, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "项目名称："
        '
        'Mschart
        '
        Me.Mschart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Mschart.DataSource = Nothing
        Me.Mschart.Location = New System.Drawing.Point(0, 156)
        Me.Mschart.Name = "Mschart"
        Me.Mschart.OcxState = CType(resources.GetObject("Mschart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Mschart.Size = New System.Drawing.Size(1028, 364)
        Me.Mschart.TabIndex = 1
        '
        'lblcaption
        '
        Me.lblcaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcaption.BackColor = System.Drawing.SystemColors.Control
        Me.lblcaption.Font = New System.Drawing.Font("PMingLiU", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblcaption.ForeColor = System.Drawing.Color.Blue
        Me.lblcaption.Location = New System.Drawing.Point(0, 95)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.Size = New System.Drawing.Size(1028, 38)
        Me.lblcaption.TabIndex = 3
        Me.lblcaption.Text = "请先 取得数据 再选择项目"
        Me.lblcaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmInOut_Any
        '
        Me.AcceptButton = Me.cmbstart
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1028, 526)
        Me.Controls.Add(Me.lblcaption)
        Me.Controls.Add(Me.Mschart)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmInOut_Any"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmInOut_Any"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        CType(Me.Mschart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
