' Assigns a budget item to a month and lists the saved assignments of the selected type. Load
' fills the month list, applies any type and month given to the constructor, loads planmain into a
' view, then runs ChangeType, GetDatas and ShowText in that order; a type change reruns the same
' chain. A save deletes the month's row of that type before inserting, so it replaces any earlier
' entry for that month and type.
Option Strict Off
Option Explicit On
Partial Public Class FrmPubPlan

	Public Sub New()
		MyBase.New()
		
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
		
		'在 InitializeComponent() 调用之后添加任何初始化
		
	End Sub
	
	''' <summary>
	''' Type and month are only stored here; Load applies them as combo text after the month list is
	''' filled.
	''' </summary>
	Public Sub New(ByVal _type As String, ByVal _month As String)
		MyBase.New()
		
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
		
		'在 InitializeComponent() 调用之后添加任何初始化
		Opentype = _type
		SMonth = _month
	End Sub

	Dim DTplan As New System.Data.DataTable
	Dim DVplan As System.Data.DataView
	Dim mdb As New SyvoVik.DB_Access
	Dim DTmain As New DataTable
	Dim Opentype As String
	Dim SMonth As String
	Private Sub FrmPubPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'load and init some date and controls to their daefault value
		Dim P As Short
		' P runs 0 to 11, giving twelve yyyy-MM entries, newest first, so index 0 is the current
		' month.
		For P = 0 To 11
			Me.cmbmonth.Items.Add(Format(Today.AddMonths(-P), "yyyy-MM"))
		Next P
		If Opentype = "" Then
			Me.cmbtype.SelectedIndex = 0
		Else
			Me.cmbtype.Text = Opentype
		End If
		If SMonth = "" Then
			Me.cmbmonth.SelectedIndex = 0
		Else
			Me.cmbmonth.Text = SMonth
		End If
		Me.DTplan = mdb.RunSelect("select * From planmain", "dttmp")
		' The view wraps DTplan so ChangeType can refilter by plantype without querying again.
		Me.DVplan = New DataView(Me.DTplan)
		Me.ChangeType()
		Me.GetDatas()
		Me.ShowText()
	End Sub
	'如果改变收支类型则填充下拉列表类型
	Friend Sub ChangeType()
		If DVplan Is Nothing OrElse DVplan.Table.Rows.Count = 0 Then Exit Sub
		If cmbtype.SelectedItem = "收入预算" Then
			DVplan.RowFilter = "plantype='in'"
		ElseIf cmbtype.SelectedItem = "支出预算" Then
			DVplan.RowFilter = "plantype='out'"
		End If
		' If the type matches neither label, the previous row filter stays in force.
		cmbname.Items.Clear()
		If DVplan.Count > 0 Then
			For Each dr As DataRowView In DVplan
				cmbname.Items.Add(dr("bh") & " " & dr("mc"))
			Next
		End If
	End Sub
	'get datas from table
	Friend Sub GetDatas()
		' If the type matches neither label, DTmain stays cleared and ShowText reports no records.
		DTmain.Clear()
		If cmbtype.SelectedItem = "收入预算" Then
			DTmain = mdb.RunSelect("select * From plan_month where types='收入预算'", "dttmp")
		ElseIf cmbtype.SelectedItem = "支出预算" Then
			DTmain = mdb.RunSelect("select * from plan_month where types='支出预算'", "dttmp")
		End If
	End Sub
	'show text
	Friend Sub ShowText()
		Me.lvw1.Items.Clear()
		Dim r As DataRow
		Dim lvT As ListViewItem
		Try
			If DTmain.Rows.Count > 0 Then
				For Each r In DTmain.Rows
					lvT = New ListViewItem
					lvT.Text = r.Item("months")
					lvT.SubItems.Add(r.Item("number"))
					lvT.SubItems.Add(r.Item("names"))
					lvT.SubItems.Add(r.Item("types"))
					lvw1.Items.Add(lvT)
				Next
				sta1.Panels.Item(0).Text = "共有记录数： " & DTmain.Rows.Count
			Else
				sta1.Panels.Item(0).Text = "没有任何记录！"
			End If
		Catch ex As Exception
			' On failure the list keeps the items added so far.
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub cmbtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged
		Me.ChangeType()
		Me.GetDatas()
		Me.ShowText()
	End Sub
	''save update
	Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
		''检查预算名称
		If Me.cmbname.SelectedIndex = -1 Then
			MsgBox("请先选择预算名称！", MsgBoxStyle.Exclamation)
			Me.cmbname.Focus()
			Exit Sub
		End If
		''检查预算月份
		If Me.cmbmonth.SelectedIndex = -1 Then
			MsgBox("请先选择要指定预算的月份！", MsgBoxStyle.Exclamation)
			Me.cmbmonth.Focus()
			Exit Sub
		End If
		''设定年度预算
		If Me.cmbtype.SelectedItem = "收入预算" Then
			mdb.RunInsertOrDelete("delete from plan_month where months='" & Replace(Me.cmbmonth.SelectedItem, "'", "''") & "' and types='收入预算'")
			' Name items are "bh mc", so the first four characters are stored as the number and
			' the text from index 5 as the name; "1001 Rent" gives "1001" and "Rent".
			mdb.RunInsertOrDelete("insert into plan_month values('" & Replace(Me.cmbmonth.SelectedItem, "'", "''") & "','" & Replace(Me.cmbname.SelectedItem.substring(0, 4), "'", "''") & "','" & Replace(Me.cmbname.SelectedItem.substring(5), "'", "''") & "','收入预算')")
		ElseIf Me.cmbtype.SelectedItem = "支出预算" Then
			mdb.RunInsertOrDelete("delete from plan_month where months='" & Replace(Me.cmbmonth.SelectedItem, "'", "''") & "' and types='支出预算'")
			mdb.RunInsertOrDelete("insert into plan_month values('" & Replace(Me.cmbmonth.SelectedItem, "'", "''") & "','" & Replace(Me.cmbname.SelectedItem.substring(0, 4), "'", "''") & "','" & Replace(Me.cmbname.SelectedItem.substring(5), "'", "''") & "','支出预算')")
		End If
		' Reloads from the table so the list shows the saved row.
		Me.GetDatas()
		Me.ShowText()
	End Sub
End Class
