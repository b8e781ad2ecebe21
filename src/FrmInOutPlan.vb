''' <summary>
''' Lists the budget plans of one type, income ("in") or expense ("out"), from the planmain table in
''' a list view and lets the user add, edit, refresh or set a default plan. GetDatas loads the rows
''' and works out the next free plan number. ShowText then draws those rows and the status bar, so
''' it must always run after GetDatas. Each change opens a FrmInOutPlan_Details dialog while this
''' form is hidden, then reloads both steps so the list and the next number stay current.
''' </summary>
Public Class FrmInOutPlan
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    ''' <summary>
    ''' The plan type must be "in" or "out"; any other value sets no title, loads no rows and makes
    ''' the add and modify actions show nothing.
    ''' </summary>
    Public Sub New(ByVal _plantype As String)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        PlanType = _plantype
    End Sub

#End Region

#Region "变量声明"
    Dim mdb As New DB_Access
    Dim dtmain As New DataTable
    ''' <summary>
    ''' DefaultPlan holds the bh of the plan flagged as default, or stays empty when ShowText finds
    ''' none.
    ''' </summary>
    Dim PlanType, DefaultPlan As String
    ''' <summary>
    ''' MaxNO is the next unused plan number computed by GetDatas and handed to the add dialog.
    ''' </summary>
    Dim MaxNO As String
    Dim _indetails As FrmInOutPlan_Details
    Dim _outdetails As FrmInOutPlan_Details
#End Region

    Private Sub FrmInOutPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetDatas runs first because ShowText reads the dtmain table it fills.
        Call GetDatas()
        Call ShowText()
    End Sub
#Region "数据操作"
    Friend Sub GetDatas()
        dtmain.Clear()
        If PlanType = "in" Then
            Me.Text = "收入预算"

            dtmain = mdb.RunSelect("select * from planmain where plantype='in' order by bh desc", "dttmp")
            If dtmain.Rows.Count = 0 Then
                MaxNO = "IP01"
            Else
                ' The highest number follows the two-letter prefix and is incremented, e.g. "IP07"
                ' gives "IP08"; it is looked for in every row, since as text "IP99" sorts above
                ' "IP100".
                Dim top As Integer = 0
                For Each drRow As DataRow In dtmain.Rows
                    ' Val reads the digits after the prefix, and a suffix that is not a number
                    ' counts as 0.
                    top = Math.Max(top, Val(drRow.Item("bh").substring(2)))
                Next
                ' The "00" format only sets a minimum width, so a top of 99 gives "IP100" and a
                ' top of 3 gives "IP04".
                MaxNO = "IP" & Format(top + 1, "00")
            End If
        ElseIf PlanType = "out" Then
            Me.Text = "支出预算"

            dtmain = mdb.RunSelect("select * from planmain where plantype='out' order by bh desc", "dttmp")
            If dtmain.Rows.Count = 0 Then
                MaxNO = "OP01"
            Else
                ' Same scan as the income branch, but with the "OP" prefix.
                Dim top As Integer = 0
                For Each drRow As DataRow In dtmain.Rows
                    top = Math.Max(top, Val(drRow.Item("bh").substring(2)))
                Next
                MaxNO = "OP" & Format(top + 1, "00")
            End If
        End If
    End Sub
    Friend Sub ShowText()
        ' Resetting first keeps a default from a previous load from lingering; if several rows are
        ' flagged, the last one in bh-descending order wins.
        DefaultPlan = ""
        lvw1.Items.Clear()
        If dtmain.Rows.Count > 0 Then
            Dim drRow As DataRow
            Dim lvItem As ListViewItem
            For Each drRow In dtmain.Rows
                lvItem = New ListViewItem
                lvItem.Text = drRow.Item("bh")
                lvItem.SubItems.Add(drRow.Item("mc"))
                lvItem.SubItems.Add(drRow.Item("totalmoney"))
                lvItem.SubItems.Add(drRow.Item("memo"))
                lvw1.Items.Add(lvItem)
                If drRow.Item("defaultplan") = 1 Then
                    DefaultPlan = drRow.Item("bh")
                End If
            Next
            sta1.Panels(0).Text = "共有预算方案数： " & dtmain.Rows.Count
            If DefaultPlan <> "" Then
                sta1.Panels(0).Text &= "       当前默认预算方案是： " & DefaultPlan
            Else
                sta1.Panels(0).Text &= "       没有发现默认预算，请马上指定！"
            End If
        Else
            sta1.Panels(0).Text = "没有任何预算方案！"
        End If
    End Sub
    Friend Sub AddPlan()
        Me.Hide()
        If PlanType = "in" Then
            ' A dialog closed after ShowDialog is hidden, not disposed, so it is disposed here and
            ' the next plan is rebuilt with the next number.
            If _indetails Is Nothing OrElse _indetails.IsDisposed = True Then
                ' The dialog takes the MaxNO computed before it opens, and the reload after it
                ' closes advances the number for the next add.
                _indetails = New FrmInOutPlan_Details("in", MaxNO, "add")
            End If
            _indetails.ShowDialog()
            _indetails.Dispose()
        ElseIf PlanType = "out" Then
            If _outdetails Is Nothing OrElse _outdetails.IsDisposed = True Then
                _outdetails = New FrmInOutPlan_Details("out", MaxNO, "add")
            End If
            _outdetails.ShowDialog()
            _outdetails.Dispose()
        End If
        ' Reloading after the dialog closes shows the new plan and recomputes MaxNO.
        Me.Show()
        Call GetDatas()
        Call ShowText()
    End Sub
    Friend Sub ModifyPlan()
        ' With no row selected, nothing happens and the form stays visible.
        If lvw1.SelectedItems.Count = 0 Then Exit Sub

        Me.Hide()
        If PlanType = "in" Then
            ' The selected row's trimmed bh tells the dialog which plan to edit.
            Dim frmininfo As New FrmInOutPlan_Details("in", lvw1.SelectedItems(0).Text.Trim, "modify")
            frmininfo.ShowDialog()
        ElseIf PlanType = "out" Then
            Dim frmoutinfo As New FrmInOutPlan_Details("out", lvw1.SelectedItems(0).Text.Trim, "modify")
            frmoutinfo.ShowDialog()
        End If
        Me.Show()
        Call GetDatas()
        Call ShowText()
    End Sub
#End Region

#Region "工具栏"
    Private Sub tb1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tb1.ButtonClick
        ' Buttons are matched by their caption text, so renaming a button also needs its case
        ' changed here.
        Select Case e.Button.Text
            Case "新方案"
                Call AddPlan()
            Case "修改"
                Call ModifyPlan()
            Case "刷新"
                Call GetDatas()
                Call ShowText()
            Case "退出"
                Me.Close()
        End Select
    End Sub
#End Region

    Private Sub MenuDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDefault.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub

        If PlanType = "in" Then
            ' All defaults of this type are cleared before the selected plan is flagged, so it
            ' replaces the previous default; doubling any quote keeps the bh inside the SQL
            ' literal.
            mdb.RunInsertOrDelete("update planmain set defaultplan=0 where plantype='in'")
            mdb.RunInsertOrDelete("update planmain set defaultplan=1 where bh='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
        ElseIf PlanType = "out" Then
            mdb.RunInsertOrDelete("update planmain set defaultplan=0 where plantype='out'")
            mdb.RunInsertOrDelete("update planmain set defaultplan=1 where bh='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
        End If
        ' Reloading updates the status bar to name the new default plan.
        Call GetDatas()
        Call ShowText()
    End Sub
End Class
