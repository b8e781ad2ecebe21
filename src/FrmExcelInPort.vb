' Imports the first worksheet of a user-chosen Excel file into the income and expense log.
' OpenXlsfiles fills the shared DTmain table, and the start button then makes two passes over it.
' The first pass only checks each row's date and item. After confirmation, the second pass inserts
' rows that are not already logged and adds each amount to that month's total in inoutcharge.
Imports System.Data.OleDb

Public Class FrmExcelInPort
    ''' <summary>
    ''' Holds the sheet's rows between OpenXlsfiles, which clears and refills it, and the import
    ''' loops that read it.
    ''' </summary>
    Dim DTmain As New DataTable
    Dim mdb As New DB_Access

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FrmExcelInPort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub cmdopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdopen.Click
        '打开范本
        Dim sExcelTemplateFile As String
        ' The template is looked up beside the running executable and opened with whatever program
        ' the system links to .xls files.
        sExcelTemplateFile = Application.StartupPath & "\ExcelDemo.xls"
        If System.IO.File.Exists(sExcelTemplateFile) = True Then
            System.Diagnostics.Process.Start(sExcelTemplateFile)
        Else
            MsgBox("Excel范本文件不存在！", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmdstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstart.Click
        Dim DVitem As DataView
        ' Loaded once before the file is read; each row of the trial pass then narrows it with a
        ' row filter instead of querying again.
        DVitem = mdb.RunSelect("select * from inout_item", "dttmp").DefaultView
        Try
            Dim trialcount As Int16
            If OpenXlsfiles(DTmain) Then
                sta1.Panels(0).Text = "打开Excel文件成功！"
                sta1.Panels(0).Text = "开始进行模拟导入..."
                If DTmain.Rows.Count > 0 Then
                    Dim myorow As DataRow
                    Dim IsRightDateTime As Boolean
                    ' The trial run writes nothing and stops at the first row whose date is not a
                    ' date or whose item does not exist under its entry type.
                    For Each myorow In DTmain.Rows '模拟导入

                        trialcount = trialcount + 1
                        IsRightDateTime = IsDate(myorow("dates"))
                        If Not IsRightDateTime Then
                            MsgBox("[ " & myorow("dates") & " ] 不是正确的日期，请修改后再试！", MsgBoxStyle.Exclamation)
                            sta1.Panels(0).Text = "导入中止..."
                            Exit Sub
                        End If
                        DVitem.Sort = "names"
                        ' An item is valid only when its name exists under the same entry type as
                        ' the row's logtype, so a name listed under the other type still fails.
                        DVitem.RowFilter = "names='" & SqlStr(myorow("itemname")) & "' and belongtype='" & SqlStr(myorow("logtype")) & "'"
                        If DVitem.Count = 0 Then
                            MsgBox("[ " & myorow("itemname") & " ] 在系统收支项目列表中不存在，请修改后再试！", MsgBoxStyle.Exclamation)
                            sta1.Panels(0).Text = "导入中止..."
                            Exit Sub
                        End If
                        sta1.Panels(0).Text = "正在模拟导入第 " & trialcount & " 条记录！"
                    Next
                    ' This is reached only when every row passed both checks, so no row is written
                    ' unless the whole sheet is valid.
                    If MsgBox("模拟导入成功，是否真实导入？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        sta1.Panels(0).Text = "开始真实导入..."
                        Dim allcount As Int16
                        Dim repeatcount As Int16
                        For Each myorow In DTmain.Rows '真实导入（包括更新收支统计表及自定义报表）
                            allcount = allcount + 1
                            Dim caiwu_date As String
                            ' Year and month as six digits, which the totals queries below compare
                            ' without quotes against the months column.
                            caiwu_date = Format(CDate(myorow("dates")), "yyyyMM")
                            ' A row counts as a duplicate when date, current operator, item,
                            ' amount, pay type and entry type all match an existing log row. The
                            ' memo is not compared, and a duplicate changes neither table.
                            If mdb.RunSelect("select * from inout_log where dates='" & Format(CDate(myorow("dates")), "yyyy-MM-dd") & "' and operator='" & SqlStr(Start.CuserName) & "' and itemname='" & SqlStr(myorow("itemname")) & "' and moneys=" & Val(myorow("moneys")) & " and paytype='" & SqlStr(myorow("paytype")) & "' and logtype='" & SqlStr(myorow("logtype")) & "'", "dttmp").Rows.Count = 0 Then
                                mdb.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & Format(CDate(myorow("dates")), "yyyy-MM-dd") & "','" & SqlStr(Start.CuserName) & "','" & SqlStr(myorow("itemname")) & "'," & Val(myorow("moneys")) & ",'" & SqlStr(myorow("paytype")) & "','" & SqlStr(myorow("logtype")) & "','" & SqlStr(IIf(IsDBNull(myorow("memo")) = True, "", myorow("memo"))) & "')") '导入记录
                                ' Item and type are trimmed for the totals table, so one monthly
                                ' row exists per month, item and type.
                                If mdb.RunSelect("select * from inoutcharge where months=" & caiwu_date & " and items='" & SqlStr(myorow("itemname").trim) & "' and types='" & SqlStr(myorow("logtype").trim) & "'", "dttmp").Rows.Count > 0 Then '收支统计表
                                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(myorow("moneys")) & " where months=" & caiwu_date & " and types='" & SqlStr(myorow("logtype").trim) & "' and items='" & SqlStr(myorow("itemname").trim) & "'")
                                Else
                                    ' Values are given by position: month, amount, item, type.
                                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & caiwu_date & "," & Val(myorow("moneys")) & ",'" & SqlStr(myorow("itemname").trim) & "','" & SqlStr(myorow("logtype").trim) & "')")
                                End If
                            Else
                                repeatcount = repeatcount + 1
                            End If
                            ' allcount includes duplicates, so the final message reports all rows
                            ' handled and, separately, how many of them were skipped.
                            sta1.Panels(0).Text = "成功导入 " & allcount & " 条记录..."
                        Next
                        sta1.Panels(0).Text = "全部导入完成！  共成功处理 " & allcount & " 条记录,其中重复记录： " & repeatcount & " 条!"
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure ends the loop at the current row. No undo is issued here for rows
            ' already written.
            MsgBox(ex.Message)
        End Try
    End Sub

    '将文本中的单引号转义，以便放入查询语句
    Private Function SqlStr(ByVal value As Object) As String
        ' Appending an empty string turns Nothing into "" before single quotes are doubled, so
        ' it's becomes it''s.
        Return CStr(value & "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills the caller's table through the passed reference. It returns True only after a
    ''' successful fill and False on an error; if the dialog is cancelled, it reaches the end and
    ''' returns the default, False.
    ''' </summary>
    Public Function OpenXlsfiles(ByVal _DT As DataTable) As Boolean
        Dim myconn As OleDbConnection
        If OFD.ShowDialog = DialogResult.OK Then
            _DT.Clear()
            Try
                Dim m_strConn As String = "provider=Microsoft.Jet.OLEDB.4.0;data source=" & OFD.FileName & ";Extended Properties=Excel 8.0;" '设置Excel文件打开后的类型和路径
                myconn = New OleDbConnection(m_strConn) '连接excel文件
                myconn.Open()
                ' Only the worksheet named sheet1 is read. Its header row supplies the column
                ' names dates, itemname, logtype, moneys, paytype and memo that the import uses.
                Dim mycmd As New OleDbCommand("select * From [sheet1$]", myconn) '读取excel文件表的数据
                Dim myadapter As New OleDbDataAdapter(mycmd)
                myadapter.Fill(_DT)
                Return True
            Catch objex As Exception
                MsgBox(objex.Message)
                Return False
            Finally
                ' Runs after both success and failure, so the file is released before the import
                ' starts.
                If Not (myconn Is Nothing) Then myconn.Close()
            End Try
        End If
    End Function

 
End Class
