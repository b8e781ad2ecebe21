''' <summary>
''' Lists one day's syslog entries in lvw1, optionally narrowed to one user. On load it deletes
''' entries older than thirty days, fills cmbuser from the users table and queries today's entries.
''' Each query replaces dtmain, and ShowText then rebuilds the list from it. Date and user changes
''' re-query using both current filters.
''' </summary>
Public Class FrmSyslog
    Private mdb As New DB_Access
    Private dtmain As New DataTable
    Private dvmain As DataView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The delete runs before the first query, so entries older than the cutoff never reach the
    ''' list; rq is compared as text against a yyyy-MM-dd string.
    ''' </summary>
    Private Sub FrmSyslog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '删除过期记录
        mdb.RunInsertOrDelete("delete from syslog where rq<'" & Format(Today.AddDays(-30), "yyyy-MM-dd") & "'")
        '用户名初始化
        Dim dttm As DataTable = mdb.RunSelect("select username from users", "dttmP")
        For Each dr As DataRow In dttm.Rows
            cmbuser.Items.Add(dr("username"))
        Next
        '填入数据
        dtmain.Clear()
        ' Matches entries whose rq starts with the date text, once the box holds today;
        ' doubled quotes keep it inside the literal.
        dtdate.Value = Today()
        dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%'", "dttmp")
        ShowText()
    End Sub
    Friend Sub ShowText()
        '向LVW1添加内容
        Dim item As ListViewItem
        Me.lvw1.Items.Clear()
        If dtmain.Rows.Count > 0 Then
            For Each dr As DataRow In dtmain.Rows
                item = New ListViewItem
                ' Each row becomes one item, with date and time joined by a space, followed by
                ' user and message columns.
                item.Text = dr("rq") & " " & dr("sj")
                item.SubItems.Add(dr("users"))
                item.SubItems.Add(dr("texts"))
                lvw1.Items.Add(item)
            Next
        End If
    End Sub
    Private Sub dtdate_XY_ChangeSelectedValue() Handles dtdate.XY_ChangeSelectedValue
        dtmain.Clear()
        ' With no user picked, only the date filters; otherwise the chosen name narrows it
        ' further.
        If cmbuser.SelectedItem Is Nothing Then
            dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%'", "dttmp")
        Else
            dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%' and users='" & Replace(CStr(cmbuser.SelectedItem), "'", "''") & "'", "dttmp")
        End If
        ShowText()
    End Sub

    Private Sub cmbuser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbuser.SelectedIndexChanged
        dtmain.Clear()
        ' Unlike the date handler, this one always adds the user condition.
        dtmain = mdb.RunSelect("select * from syslog where rq like '" & Replace(dtdate.Text, "'", "''") & "%' and users='" & Replace(CStr(cmbuser.SelectedItem), "'", "''") & "'", "dttmp")
        ShowText()
    End Sub
End Class
