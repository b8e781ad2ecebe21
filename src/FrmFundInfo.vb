''' <summary>
''' Maintains the fundinfo table through a list view and an edit area. Every change runs a SQL
''' statement through DB_Access, sets MainForm.ISchange, then calls GetDatas and ShowText in that
''' order, because ShowText only reads the DTmain table that GetDatas fills. SaveType is shared
''' state: MenuModify_Click sets it to "modify", and cmdok_Click reads it to choose between an
''' insert and an update. The context menu deletes a row, loads a row for editing, or opens the pan1
''' panel to set the fe value. The fe option appears only for a row whose fe is zero.
''' </summary>
Public Class FrmFundInfo
    Inherits System.Windows.Forms.Form
    Dim mdb As New DB_Access
    Dim DTmain As New DataTable
    ''' <summary>
    ''' Holds "add" or "modify". Only cmdok_Click resets it to "add", and only after it has saved a
    ''' modification.
    ''' </summary>
    Dim SaveType As String = "add"

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

#End Region

#Region "windows控件"
    Private Sub FrmFundInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtdate.Value = Today '初始化日期控件的日期为当前系统日期
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub
    Friend Sub GetDatas()
        DTmain.Clear()
        ' RunSelect returns a new table that replaces DTmain, so the Clear above only empties the
        ' table being dropped.
        DTmain = mdb.RunSelect("select * from fundinfo", "dttmp")
    End Sub
    Friend Sub ShowText()
        lvw1.Items.Clear()
        Try
            If DTmain.Rows.Count > 0 Then
                For Each DTR As DataRow In DTmain.Rows
                    Dim LVI As New ListViewItem

                    ' Sets the column order dm, mc, dwjz, fe, grrq, bz. MenuModify_Click reads
                    ' SubItems 1, 2, 4 and 5 by index, and cm1_Popup reads SubItems(3) as fe, so
                    ' any reordering here must change those indexes too.
                    LVI.Text = DTR.Item("dm")
                    LVI.SubItems.Add(DTR.Item("mc"))
                    LVI.SubItems.Add(DTR.Item("dwjz"))
                    LVI.SubItems.Add(DTR.Item("fe"))
                    LVI.SubItems.Add(DTR.Item("grrq"))
                    LVI.SubItems.Add(DTR.Item("bz"))
                    lvw1.Items.Add(LVI)
                Next
                sta1.Panels(0).Text = "共有证券资料条数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何证券资料！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If txtdm.Text.Trim.Length = 0 Then
            MsgBox("代码不能为空，请重新输入！", MsgBoxStyle.Exclamation)
            txtdm.Focus()
            Exit Sub
        End If
        If txtname.Text.Trim.Length = 0 Then
            MsgBox("名称不能为空，请重新输入！", MsgBoxStyle.Exclamation)
            txtname.Focus()
            Exit Sub
        End If
        Try
            Dim strsql As String
            If SaveType = "add" Then
                ' Checks for a duplicate code before inserting. Single quotes are doubled in every
                ' literal, so a code typed as a'b is matched as 'a''b'.
                If mdb.RunSelect("select * From fundinfo where dm='" & txtdm.Text.Trim.Replace("'", "''") & "'", "dttmp").Rows.Count > 0 Then
                    MsgBox("该代码已存在，请重新输入！", MsgBoxStyle.Exclamation)
                    txtdm.Focus()
                    txtdm.SelectAll()
                    Exit Sub
                End If
                ' The values follow the table's column order. fe always starts at 0, which makes
                ' the share menu available for the new row. Val reads the leading number, so
                ' "1.25abc" stores 1.25 and non-numeric text stores 0.
                strsql = "insert into fundinfo values('" & txtdm.Text.Trim.Replace("'", "''") & "','" & txtname.Text.Trim.Replace("'", "''") & _
                                        "'," & Val(txtdwjz.Text) & "," & 0 & ",'" & dtdate.Text.Replace("'", "''") & _
                                         "','" & txtmemo.Text.Trim.Replace("'", "''") & "')"
                mdb.RunInsertOrDelete(strsql)
            ElseIf SaveType = "modify" Then
                ' Only dwjz is updated in modify mode. The other fields were disabled when the row
                ' was loaded, so their shown values are not saved.
                strsql = "update fundinfo set dwjz=" & Val(txtdwjz.Text) & " where dm='" & txtdm.Text.Trim.Replace("'", "''") & "'"
                mdb.RunInsertOrDelete(strsql)
                ' Clears and re-enables the fields and returns to add mode, so the next OK press
                ' inserts a new row.
                txtmemo.Text = ""
                txtmemo.Enabled = True
                dtdate.Enabled = True
                txtdwjz.Text = ""
                txtdwjz.Enabled = True
                txtname.Text = ""
                txtname.Enabled = True
                txtdm.Text = ""
                txtdm.Enabled = True
                txtdm.Focus()
                SaveType = "add"
            End If
            ' Marks the data as changed for MainForm before the list is reloaded.
            MainForm.ISchange = True
            GetDatas()
            ShowText()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        '删除菜单事件处理
        If lvw1.SelectedItems.Count > 0 Then
            If MsgBox("您真的要删除当前选中的证券资料吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Deletes by the dm code of the first selected item, which is the list item's main
                ' text.
                mdb.RunInsertOrDelete("delete from fundinfo where dm='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
                MainForm.ISchange = True
                GetDatas()
                ShowText()
            Else
                Exit Sub
            End If

        End If
    End Sub

    Private Sub MenuModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuModify.Click
        If lvw1.SelectedItems.Count > 0 Then
            With lvw1.SelectedItems(0)
                txtdm.Text = .Text
                txtdm.Enabled = False
                txtname.Text = .SubItems(1).Text
                txtname.Enabled = False
                txtdwjz.Text = .SubItems(2).Text
                ' Converts the date text shown in the list back into a date value for the picker.
                dtdate.Value = .SubItems(4).Text
                dtdate.Enabled = False
                txtmemo.Text = .SubItems(5).Text
                txtmemo.Enabled = False
            End With
            txtdwjz.Focus()
            txtdwjz.SelectAll()
            SaveType = "modify"
        End If
    End Sub

    Private Sub txtdm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.GotFocus, txtdm.GotFocus, txtdwjz.GotFocus, txtmemo.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub cm1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm1.Popup
        ' OrElse stops the evaluation when nothing is selected, so SelectedItems(0) is never read
        ' on an empty selection. A row with any nonzero fe hides the share menu.
        If lvw1.SelectedItems.Count = 0 OrElse CDbl(lvw1.SelectedItems(0).SubItems(3).Text) <> 0 Then
            MenuFen.Visible = False
        Else
            MenuFen.Visible = True
        End If
    End Sub

    Private Sub MenuFen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFen.Click
        pan1.Visible = True
        txtfen.Focus()
    End Sub

    Private Sub txtfen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfen.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A zero or non-numeric entry is rejected and the panel stays open for another try.
            If Val(txtfen.Text) = 0 Then
                MsgBox("请输入对应项的份额！", MsgBoxStyle.Information)
                Exit Sub
            End If
            If MsgBox("您真的要将选中项的份额修改为: " & Val(txtfen.Text) & " 吗？", _
            MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                mdb.RunInsertOrDelete("update fundinfo set fe=" & Val(txtfen.Text) & " where dm='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
            End If
            ' The panel closes and the list reloads even when the user answers No.
            pan1.Visible = False
            MainForm.ISchange = True
            GetDatas()
            ShowText()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape closes the panel without writing anything.
            pan1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A left click on the list closes an open share-count panel; a right-click leaves it open.
    ''' </summary>
    Private Sub lvw1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw1.MouseClick
        If pan1.Visible = True AndAlso e.Button = MouseButtons.Left Then
            pan1.Visible = False
        End If
    End Sub

#End Region

End Class
