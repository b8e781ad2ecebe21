''' <summary>
''' Manages the rows of the users table: it lists each username, adds accounts, changes a user's
''' password and rights, and deletes accounts. GetDatas reloads the whole table into Dtmain and
''' wraps it in DVmain, and ShowUsers rebuilds the list view from that view. Each add, modify or
''' delete action writes through mdb and then calls the reload and redisplay again. The add and
''' modify buttons set SaveType and enable the edit group and the save button. cmdsave_Click reads
''' SaveType to choose whether it inserts or updates.
''' </summary>
Public Class FrmUsers
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim mdb As New DB_Access
    Dim Dtmain As New DataTable
    Dim DVmain As DataView
    ''' <summary>
    ''' Holds "add" or "modify" between the button click and cmdsave_Click, and is cleared after a
    ''' successful save. With any other value, saving only resets the form.
    ''' </summary>
    Private SaveType As String
#Region "采用SQL实现"

    Private Sub FrmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas()
        ShowUsers()
        ' Editing stays disabled until add or modify is chosen.
        Gb1.Enabled = False
        cmdsave.Enabled = False
    End Sub
    Private Sub GetDatas()
        ' Each call fetches every row again and builds a fresh view, so any RowFilter set by
        ' cmdmodify_Click is discarded.
        If Not Dtmain Is Nothing Then Dtmain.Clear()
        DVmain = Nothing
        Dtmain = mdb.RunSelect("select * from users", "dttmp")
        DVmain = New DataView(Dtmain)
    End Sub
    Private Sub ShowUsers()
        Try
            lvw1.Items.Clear()
            If DVmain.Count > 0 Then
                Dim DRV As DataRowView
                Dim lvwi As ListViewItem
                For Each DRV In DVmain
                    lvwi = New ListViewItem
                    ' The list item text is the username that modify and delete later use as the
                    ' key.
                    lvwi.Text = DRV.Item("username")
                    lvwi.ImageIndex = 0
                    lvw1.Items.Add(lvwi)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        Gb1.Enabled = True
        txtusername.Enabled = True
        R2.Checked = True
        txtusername.Focus()
        SaveType = "add"
        cmdsave.Enabled = True
    End Sub
    Private Sub cmdmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmodify.Click
        If lvw1.SelectedItems.Count > 0 Then
            ' Doubling quotes keeps the name inside the filter literal, so O'Neil becomes
            ' 'O''Neil'. Item(0) is then the first row that matches.
            DVmain.RowFilter = "username='" & lvw1.SelectedItems.Item(0).Text.Trim.Replace("'", "''") & "'"
            Dim DRV As DataRowView = DVmain.Item(0)
            Gb1.Enabled = True
            txtusername.Text = DRV.Item("username")
            txtusername.Enabled = False
            ' A rights value of 0 maps to R1 and any other value to R2. This mirrors
            ' cmdsave_Click, where R1 gives 0 and R2 gives 1.
            If DRV.Item("rights") = 0 Then
                R1.Checked = True
            Else
                R2.Checked = True
            End If
            txtpassword.Focus()
            SaveType = "modify"
            cmdsave.Enabled = True
            DRV = Nothing
        End If
    End Sub
    Private Sub cmddel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddel.Click
        If lvw1.SelectedItems.Count > 0 Then
            ' The count is taken from the list, so deleting is refused while only one user is
            ' shown.
            If lvw1.Items.Count = 1 Then
                MsgBox("系统至少必须保留一个用户，否则将无法登录！", MsgBoxStyle.Information)
                Exit Sub
            End If
            If MsgBox("您真的要删除用户 " & lvw1.SelectedItems.Item(0).Text.Trim & " 吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                mdb.RunInsertOrDelete("delete from users where username='" & lvw1.SelectedItems.Item(0).Text.Trim.Replace("'", "''") & "'")
            End If
            ' The reload runs whether or not the deletion was confirmed.
            GetDatas()
            ShowUsers()
        End If
    End Sub
    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        Dim right As Short
        If R1.Checked = True Then right = 0 Else right = 1
        If SaveType = "add" Then
            ' A duplicate name is checked before the passwords. Each failed check clears its
            ' fields and exits while leaving save enabled.
            Dim dt As System.Data.DataTable = mdb.RunSelect("select * from users where username='" & txtusername.Text.Trim.Replace("'", "''") & "'", "dttmp")
            If dt.Rows.Count > 0 Then
                MsgBox("该用户名已存在，请重新输入！", MsgBoxStyle.Exclamation)
                txtusername.Text = ""
                txtusername.Focus()
                Exit Sub
            ElseIf txtpassword.Text.Trim <> txtconform.Text.Trim Then
                MsgBox("两次输入的密码不一致，请重新输入！", MsgBoxStyle.Exclamation)
                txtpassword.Text = ""
                txtconform.Text = ""
                txtpassword.Focus()
                Exit Sub
            Else
                ' With no column list, the values go in the table's column order of username,
                ' password, rights. Rights is written as the quoted text '0' or '1'.
                mdb.RunInsertOrDelete("insert into users values('" & txtusername.Text.Trim.Replace("'", "''") & "','" & txtpassword.Text.Trim.Replace("'", "''") & "','" & right & "')")
            End If
        ElseIf SaveType = "modify" Then
            If txtpassword.Text.Trim <> txtconform.Text.Trim Then
                MsgBox("两次输入的密码不一致，请重新输入！", MsgBoxStyle.Exclamation)
                txtpassword.Text = ""
                txtconform.Text = ""
                txtpassword.Focus()
                Exit Sub
            Else
                mdb.RunInsertOrDelete("update users set users.password='" & txtpassword.Text.Trim.Replace("'", "''") & "',rights='" & right & "' where username='" & txtusername.Text.Trim.Replace("'", "''") & "'")
            End If
        End If
        ' This is reached only after a write, and it closes editing before redisplaying the table.
        cmdsave.Enabled = False
        Gb1.Enabled = False
        SaveType = ""
        GetDatas()
        ShowUsers()
    End Sub
#End Region

End Class
