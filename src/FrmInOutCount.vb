''' <summary>
''' Shows income or expense log entries, depending on whether the constructor received "in" or
''' "out", filtered by month or by date range and by item. Load fills the month list and a tree of
''' items of the matching type. The query button loads matching inout_log rows into DTmain and
''' DVmain. It then reselects the tree's root node, which raises AfterSelect. AfterSelect applies
''' the item filter and calls ShowText, which fills the list and the record count and total in the
''' status bar.
''' </summary>
Public Class FrmInOutCount
    Inherits System.Windows.Forms.Form
    Dim mdb As New DB_Access
    Dim DTmain As New DataTable
    ''' <summary>
    ''' Stays Nothing until the first query, so tree selections before then do nothing.
    ''' </summary>
    Dim DVmain As DataView
    '项目数据
    Dim DTitem As New DataTable
    Dim Dvitem As DataView
    '已打开方式
    Dim Opentype As String
    '在子窗体弹出的时候赋值
    Public Sub New(ByVal _opentype As String)
        MyBase.New()

        '该调用是设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        Me.Opentype = _opentype

    End Sub
    Private Sub FrmInOutCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ii As Short
        ' Offers the current month plus the six before it as "yyyy-MM" strings, which the month
        ' query uses as a LIKE prefix.
        For ii = 0 To 6 Step 1
            Me.cmbmonth.Items.Add(Format(Today.AddMonths(-ii), "yyyy-MM"))
        Next
        dtfrom.Value = Today.AddMonths(-1)
        dtto.Value = Today
        '查询所有项目
        DTitem = mdb.RunSelect("select * from inout_item", "dttmp")
        Me.Dvitem = New DataView(Me.DTitem)
        ' Sorting by bh makes the child nodes appear in code order.
        Me.Dvitem.Sort = "bh"
        Dim dr As DataRowView
        Dim newnode As TreeNode

        ' With any mode other than "in" or "out", the tree keeps only its root and the caption is
        ' left unchanged.
        If Me.Opentype = "in" Then
            Me.Text = "收入统计"
            Me.Dvitem.RowFilter = "belongtype='收入'"
            If Me.Dvitem.Count > 0 Then
                For Each dr In Me.Dvitem
                    newnode = New TreeNode
                    newnode.Text = dr("bh") & " " & dr("names")
                    ' Tag holds the bare name because AfterSelect matches it against itemname;
                    ' Text also carries the code for display.
                    newnode.Tag = dr("names")
                    newnode.ImageIndex = 1
                    ' The designer must supply a root node at index 0, and every item node hangs
                    ' under it.
                    Me.tvw1.Nodes.Item(0).Nodes.Add(newnode)
                Next
            End If

        ElseIf Me.Opentype = "out" Then
            Me.Text = "支出统计"
            Me.Dvitem.RowFilter = "belongtype='支出'"
            If Me.Dvitem.Count > 0 Then
                For Each dr In Me.Dvitem
                    newnode = New TreeNode
                    newnode.Text = dr("bh") & " " & dr("names")
                    newnode.Tag = dr("names")
                    newnode.ImageIndex = 1
                    Me.tvw1.Nodes.Item(0).Nodes.Add(newnode)
                Next
            End If
        End If
        Me.tvw1.ExpandAll()
    End Sub
    '显示文本
    Friend Sub ShowText()
        Dim ss As Decimal
        Me.lvw1.Items.Clear()
        Try
            Dim drr As DataRowView
            If Me.DVmain.Count > 0 Then
                For Each drr In Me.DVmain
                    Dim newitem As New ListViewItem
                    newitem.Text = drr("dates")
                    newitem.SubItems.Add(drr("operator"))
                    newitem.SubItems.Add(drr("itemname"))
                    newitem.SubItems.Add(drr("moneys"))
                    newitem.SubItems.Add(drr("paytype"))
                    newitem.SubItems.Add(drr("memos"))

                    Me.lvw1.Items.Add(newitem)
                    ' Sums as Decimal; a row whose moneys cannot convert raises an error, which
                    ' the Catch reports in a message box.
                    ss = ss + drr("moneys")
                Next
                ' The subtotal covers only the rows the current filter lets through; "0.##" keeps
                ' at most two decimals, so 12.30 shows as 12.3 and 12 as 12.
                Me.sta1.Panels(0).Text = "共有记录数： " & Me.DVmain.Count & " 条   小计金额： " & Format(ss, "0.##") & " 元"
            Else
                Me.sta1.Panels(0).Text = "没有任何记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Rmonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rmonth.CheckedChanged
        ' The two radio buttons decide which input is active: the month list here, or the date
        ' range group below.
        If Me.Rmonth.Checked Then
            Me.cmbmonth.Enabled = True
            Me.gb2.Enabled = False
        End If
    End Sub

    Private Sub Rany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rany.CheckedChanged
        If Me.Rany.Checked Then
            Me.gb2.Enabled = True
            Me.cmbmonth.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        If Me.Rmonth.Checked Then
            If Me.cmbmonth.SelectedIndex = -1 Then
                MsgBox("请先选择要统计的月份！", MsgBoxStyle.Exclamation)
                Me.cmbmonth.Focus()
                Exit Sub
            Else


                If Me.Opentype = "in" Then
                    Me.DTmain.Clear()
                    '统计整月的数据
                    Me.DTmain = mdb.RunSelect("select * from inout_log where logtype='收入' and dates like '" & Me.cmbmonth.SelectedItem & "%' order by dates desc", "dttmp")
                    Me.DVmain = New DataView(Me.DTmain)

                ElseIf Me.Opentype = "out" Then
                    Me.DTmain.Clear()
                    Me.DTmain = mdb.RunSelect("select * from inout_log where logtype='支出' and dates like '" & Me.cmbmonth.SelectedItem & "%' order by dates desc", "dttmp")
                    Me.DVmain = New DataView(Me.DTmain)
                End If

            End If
        Else
            If Me.Opentype = "in" Then
                '按时间范围统计
                Me.DTmain.Clear()
                ' The range compares the pickers' display text with dates as strings, so the
                ' result follows text order rather than calendar order. Doubling the quotes keeps
                ' the SQL literal intact.
                Me.DTmain = mdb.RunSelect("select * from inout_log where logtype='收入' and dates>='" & Replace(Me.dtfrom.Text, "'", "''") & "' and dates<='" & Replace(Me.dtto.Text, "'", "''") & "' order by dates desc", "dttmp")
                Me.DVmain = New DataView(Me.DTmain)

            ElseIf Me.Opentype = "out" Then
                Me.DTmain.Clear()
                '按时间范围统计
                Me.DTmain = mdb.RunSelect("select * from inout_log where logtype='支出' and dates>='" & Replace(Me.dtfrom.Text, "'", "''") & "' and dates<='" & Replace(Me.dtto.Text, "'", "''") & "' order by dates desc", "dttmp")
                Me.DVmain = New DataView(Me.DTmain)

            End If
        End If
        '刷新一下输出
        If Me.tvw1.SelectedNode Is Me.tvw1.Nodes.Item(0) Then
            Me.tvw1.SelectedNode = Nothing
        End If
        Me.tvw1.SelectedNode = Me.tvw1.Nodes.Item(0)
    End Sub

    Private Sub tvw1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvw1.AfterSelect
        If Me.DVmain Is Nothing Then Exit Sub
        ' Ascending date order replaces the descending order from the query for the list.
        Me.DVmain.Sort = "dates"
        ' The root is recognised by its caption, and an empty filter shows every loaded row.
        If e.Node.Text = "所有项目" Then
            Me.DVmain.RowFilter = ""
        Else
            ' Doubling apostrophes keeps item names that contain quotes valid inside the filter
            ' expression.
            Me.DVmain.RowFilter = "itemname='" & Replace(e.Node.Tag, "'", "''") & "'"
        End If

        Me.ShowText()
    End Sub
End Class
