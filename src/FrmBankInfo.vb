''' <summary>
''' Keeps the bank accounts in the bankinfo table through one form. Loading fills the shared
''' DataTable dt and redraws the list view. The add and modify menu items set SaveType, fill or
''' clear the text boxes, and enable the edit group; cmdsave_Click then validates the input and
''' writes the row for that mode. If SaveType holds neither value, no case matches and the save only
''' reloads the list. Every write is followed by GetDatas then ShowText, and sets MainForm.ISchange;
''' account is the key for the duplicate check, the update and the delete.
''' </summary>
Public Class FrmBankInfo
    Inherits System.Windows.Forms.Form

    Dim mdb As New DB_Access
    Dim dt As New DataTable '专用表
    Dim SaveType As String
    Private Sub FrmBankInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()

        dt.Clear()
        ' RunSelect returns a table that replaces dt, so the Clear above acts only on the previous
        ' table.
        dt = mdb.RunSelect("select * from bankinfo", "dttmp")

    End Sub
    Friend Sub ShowText()
        '显示列表内容
        Dim dr As DataRow
        Dim lvi As ListViewItem
        Me.lvw1.Items.Clear()
        If dt.Rows.Count > 0 Then
            ' Subitems are added in the order bankname, account, startname, charge, memo;
            ' menumodify reads them back by index 1 to 4 and menudel reads the account from index
            ' 1, so reordering these lines breaks both.
            For Each dr In dt.Rows
                lvi = New ListViewItem
                lvi.Text = dr("bankname") '包含第0列
                lvi.SubItems.Add(dr("account")) '包含第1列
                lvi.SubItems.Add(dr("startname"))
                lvi.SubItems.Add(dr("charge")) '包含第3列
                lvi.SubItems.Add(dr("memo"))

                Me.lvw1.Items.Add(lvi)
            Next
            Me.sta1.Panels(0).Text = "共有银行帐户数： " & dt.Rows.Count
            Exit Sub
        Else
            Me.sta1.Panels(0).Text = "没有任何银行帐户！"
        End If
    End Sub
    Friend Sub CleanTxt()
        Me.txtbankname.Text = ""
        Me.txtaccount.Text = ""
        Me.txtname.Text = ""
        Me.txtcharge.Text = ""
        Me.txtmemo.Text = ""
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlStr(ByVal s As String) As String
        If s Is Nothing Then Return s
        Return s.Replace("'", "''")
    End Function
    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
    Private Sub menuadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuadd.Click
        '新增帐户
        SaveType = "add"
        CleanTxt()

        Me.cmdsave.Enabled = True
        Me.gb1.Enabled = True
        Me.txtaccount.Enabled = True

        Me.txtbankname.Focus()

    End Sub
    Private Sub txtcharge_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcharge.LostFocus
        ' Val reads the leading number, so "12.5abc" becomes 12.5 and "abc" becomes 0, keeping the
        ' charge box numeric for the unquoted charge value in the SQL.
        Me.txtcharge.Text = Val(Me.txtcharge.Text)
    End Sub
    Private Sub menumodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menumodify.Click
        '修改帐户
        If Me.lvw1.SelectedItems.Count = 0 Then Exit Sub
        SaveType = "modify"
        Me.gb1.Enabled = True
        Me.cmdsave.Enabled = True

        With Me.lvw1.SelectedItems(0)
            Me.txtbankname.Text = .Text   '开户行
            Me.txtaccount.Text = .SubItems(1).Text  '帐号
            Me.txtname.Text = .SubItems(2).Text  '户名
            Me.txtcharge.Text = .SubItems(3).Text
            Me.txtmemo.Text = .SubItems(4).Text  '备注
        End With

        ' The update finds its row by account, so the account box is locked while modifying; an
        ' edited account would point the WHERE clause at another row or at none.
        Me.txtaccount.Enabled = False
        Me.txtbankname.Focus()
        Me.txtbankname.SelectAll()
    End Sub
    Private Sub menudel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menudel.Click
        '删除帐户
        If Me.lvw1.SelectedItems.Count = 0 Then Exit Sub

        If MsgBox("您真的要撤消当前选中的帐户吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Deletes by the trimmed account text from subitem 1, so every row with that account is
        ' removed.
        mdb.RunInsertOrDelete("delete from bankinfo where account='" & SqlStr(Me.lvw1.SelectedItems(0).SubItems(1).Text.Trim) & "'")

        '重新提取数据
        GetDatas()
        ShowText()
        MainForm.ISchange = True


    End Sub
    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        '保存帐户内容
        If Me.txtbankname.Text.Trim.Length = 0 Then
            MsgBox("开户行不能为空，请重新输入！", MsgBoxStyle.Information)
            Me.txtbankname.Focus()
            Me.txtbankname.SelectAll()
            Exit Sub
        End If

        If Me.txtaccount.Text.Trim.Length = 0 Then
            MsgBox("帐号不能为空，请重新输入！", MsgBoxStyle.Information)
            Me.txtaccount.Focus()
            Exit Sub
        End If

        If Me.txtname.Text.Trim.Length = 0 Then
            MsgBox("户名不能为空，请重新输入！", MsgBoxStyle.Information)
            Me.txtname.Focus()
            Exit Sub
        End If

        Select Case Me.SaveType
            Case "add"
                Dim dt1 As DataTable
                dt1 = mdb.RunSelect("select * from bankinfo where account='" & SqlStr(Me.txtaccount.Text.Trim) & "'", "dttmp")
                ' An existing account aborts the add, keeping account unique for the update and
                ' delete; the insert below lists its values by position (bankname, account,
                ' startname, charge, memo, then Start.CuserName), so it depends on the table's
                ' column order.
                If dt1.Rows.Count > 0 Then
                    MsgBox("该帐户已经存在，请重新输入！", MsgBoxStyle.Information)
                    Me.txtaccount.Focus()
                    Me.txtaccount.SelectAll()
                    Exit Sub
                End If
                '增加一帐户
                mdb.RunInsertOrDelete("insert into bankinfo values('" & SqlStr(txtbankname.Text.Trim) & "','" & SqlStr(txtaccount.Text.Trim) & "','" & _
                SqlStr(txtname.Text.Trim) & "'," & Val(txtcharge.Text) & ",'" & SqlStr(txtmemo.Text.Trim) & "','" & SqlStr(Start.CuserName) & "')")
                Me.gb1.Enabled = False
                Me.cmdsave.Enabled = False
            ' Every editable field except account is rewritten; charge goes through Val, so an
            ' empty box stores 0.
            Case "modify"
                '修改一帐户
                mdb.RunInsertOrDelete("update bankinfo set bankname='" & SqlStr(txtbankname.Text.Trim) & "',startname='" & SqlStr(txtname.Text.Trim) & "',charge=" & _
                Val(txtcharge.Text) & ",bankinfo.memo='" & SqlStr(txtmemo.Text.Trim) & "' where account='" & SqlStr(txtaccount.Text.Trim) & "'")
                Me.gb1.Enabled = False
                Me.cmdsave.Enabled = False

        End Select
        '重新提取数据
        GetDatas()
        ShowText()
        ' Tells MainForm that bank data has changed.
        MainForm.ISchange = True
    End Sub

End Class
