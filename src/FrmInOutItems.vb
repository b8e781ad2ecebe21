''' <summary>
''' Maintains the income and expenditure items stored in the inout_item table, using a list view and
''' three edit boxes. Loading selects the first type, reads every row, views them sorted by code and
''' filtered by the chosen type, and fills the list. Maxnumber holds the highest code currently
''' listed, and the add menu uses it to propose the next code. After each save or delete, GetDatas
''' and ShowText run in that order to re-read the table and redraw the list.
''' </summary>
Public Class FrmInOutItems

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private mdb As New DB_Access
    Private Dtmain As New DataTable
    Private Dvmain As DataView
    ''' <summary>
    ''' Highest bh among the listed rows, compared as strings; it stays empty when the filtered view
    ''' has no rows.
    ''' </summary>
    Private Maxnumber As String = ""
    Private Status As String = "normal"
    Private Sub FrmInOutItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbtype.SelectedIndex = 0
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        Maxnumber = ""
        Dtmain.Clear()
        ' The variable is replaced by a fresh table, so the view built next must be rebuilt to
        ' point at it.
        Dtmain = mdb.RunSelect("select * From Inout_item", "dttmp")
        Dvmain = New DataView(Dtmain)
        Dvmain.Sort = "bh"
        Dvmain.RowFilter = "belongtype='" & cmbtype.Text.Trim & "'"
    End Sub
    Friend Sub ShowText()
        Maxnumber = ""
        lvw1.Items.Clear()
        Dim drv As DataRowView
        Dim litm As ListViewItem
        If Dvmain.Count > 0 Then
            For Each drv In Dvmain
                ' A string comparison: the fixed letter prefix and two-digit number keep "I10"
                ' above "I09".
                If drv("bh") > Maxnumber Then Maxnumber = drv("bh")
                litm = New ListViewItem
                litm.Text = drv("bh")
                litm.SubItems.Add(drv("names"))
                litm.SubItems.Add(drv("explan"))
                lvw1.Items.Add(litm)
            Next
        End If
        ' The count shows only the rows of the current type, not the whole table.
        sta1.Panels(0).Text = "共有项目数：" & Dvmain.Count
    End Sub

    Private Sub MenuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAdd.Click
        Status = "add"
        If cmbtype.Text = "收入" Then
            If Maxnumber = "" Then
                Maxnumber = "I01"
            Else
                ' For example, Maxnumber "I07" gives Substring "07", which Val turns into 7;
                ' adding 1 and formatting yields "I08".
                Maxnumber = "I" & Format(Val(Maxnumber.Substring(1, 2)) + 1, "00")
            End If
        ElseIf cmbtype.Text = "支出" Then
            If Maxnumber = "" Then
                Maxnumber = "O01"
            Else
                Maxnumber = "O" & Format(Val(Maxnumber.Substring(1, 2)) + 1, "00")
            End If
        End If
        txtdai.Text = Maxnumber
        txtname.Text = ""
        txtexplan.Text = ""
        txtname.Focus()
    End Sub

    Private Sub MenuModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuModify.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        Status = "modify"
        With lvw1.SelectedItems(0)
            txtdai.Text = .Text
            txtname.Text = .SubItems(1).Text
            txtexplan.Text = .SubItems(2).Text
        End With
        txtname.Focus()
        txtname.SelectAll()
    End Sub

    Private Sub MenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDelete.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("您真的要删除选中的项目吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            mdb.RunInsertOrDelete("delete from inout_item where bh='" & lvw1.SelectedItems(0).Text.Trim.Replace("'", "''") & "'")
            GetDatas()
            ShowText()
        End If
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        If txtdai.Text.Trim.Length = 0 Then
            MsgBox("项目代号不能为空！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtname.Text.Trim.Length = 0 Then
            MsgBox("项目名称不能为空！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Deleting any row with this code before inserting makes saving behave the same for a new
        ' item and for an edited one.
        mdb.RunInsertOrDelete("delete from inout_item where bh='" & txtdai.Text.Trim.Replace("'", "''") & "'")
        ' The insert is positional: the code, name, current user, type and explanation must match
        ' the table's column order.
        mdb.RunInsertOrDelete("insert into inout_item values('" & txtdai.Text.Trim.Replace("'", "''") & "','" & txtname.Text.Trim.Replace("'", "''") & "','" & Replace(Start.CuserName, "'", "''") & "','" & cmbtype.SelectedItem & "','" & txtexplan.Text.Replace("'", "''") & "')")
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmbtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged
        ' Dvmain is still Nothing before GetDatas runs; the empty table stops the handler from
        ' touching it.
        If Dtmain.Rows.Count = 0 Then Exit Sub
        ' Reset so that ShowText recomputes the highest code for the newly selected type only.
        Maxnumber = ""
        Dvmain.Sort = "bh"
        Dvmain.RowFilter = "belongtype='" & cmbtype.Text.Trim & "'"
        ShowText()
    End Sub

    Private Sub cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub
End Class
