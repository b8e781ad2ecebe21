Partial Class FrmExcelInPort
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
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。 
    '不要使用代码编辑器修改它。
    Friend WithEvents cmdopen As System.Windows.Forms.Button
    Friend WithEvents cmdstart As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmExcelInPort))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdopen = New System.Windows.Forms.Button
        Me.cmdstart = New System.Windows.Forms.Button
        Me.sta1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(322, 57)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "警告：请严格按照范本文件的格式将记录保存，否则将可能会造成系统数据的破坏！       " & _
            "          "
        '
        'cmdopen
        '
        Me.cmdopen.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdopen.Location = New System.Drawing.Point(20, 144)
        Me.cmdopen.Name = "cmdopen"
        Me.cmdopen.Size = New System.Drawing.Size(132, 34)
        Me.cmdopen.TabIndex = 1
        Me.cmdopen.Text = "打开范本"
        '
        'cmdstart
        '
        Me.cmdstart.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdstart.Location = New System.Drawing.Point(188, 144)
        Me.cmdstart.Name = "cmdstart"
        Me.cmdstart.Size = New System.Drawing.Size(136, 34)
        Me.cmdstart.TabIndex = 2
        Me.cmdstart.Text = "开始导入"
        '
        'sta1
        '
        Me.sta1.Location = New System.Drawing.Point(0, 191)
        Me.sta1.Name = "sta1"
        Me.sta1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.sta1.ShowPanels = True
        Me.sta1.Size = New System.Drawing.Size(346, 21)
        Me.sta1.SizingGrip = False
        Me.sta1.TabIndex = 3
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Width = 346
        '
        'OFD
        '
        Me.OFD.DefaultExt = "xls"
        Me.OFD.Filter = "Excel记录文件|*.xls"
        Me.OFD.Title = "请选择收支记录Excel文件"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(330, 48)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "请谨慎使用该功能,建议在导入前先点 [系统管理]->[备份恢复],以防不测！"
        '
        'FrmExcelInPort
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(346, 212)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.sta1)
        Me.Controls.Add(Me.cmdstart)
        Me.Controls.Add(Me.cmdopen)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExcelInPort"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "从Excel导入收支记录"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sta1 As System.Windows.Forms.StatusBar
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
