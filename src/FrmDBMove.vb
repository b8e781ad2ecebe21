' Copies the data of an older accounting database into the current one, one table at a time. The
' user picks the old file with cmdborrow_Click, and cmdstart_Click checks the path, opens the file
' as mdbold, asks for confirmation and lists the old file's user tables from msysobjects. For each
' table name it recognizes, it empties the matching table through mdbnew and re-inserts every old
' row. Each row becomes a literal INSERT statement: SqlText quotes text values and SqlNumber
' renders numbers and booleans. Progress lines go into lst1, and any exception stops the run and
' is shown in a message box.
Imports System.IO
Imports System.Globalization
Public Class FrmDBMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Target of every delete and insert, built once with DB_Access's parameterless constructor, so
    ''' all runs of this form write through the same object.
    ''' </summary>
    Dim mdbnew As New DB_Access
    ''' <summary>
    ''' Source database. It stays unset until a start click passes the path checks, and each later
    ''' click replaces it with a new object for the path then in txtpath.
    ''' </summary>
    Dim mdbold As DB_Access

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Renders a value as the inside of a single-quoted SQL literal; callers add the surrounding
    ''' quotes. Null or DBNull becomes an empty string, so the new row gets '' rather than Null.
    ''' Non-string values go through CStr, which formats them with the current culture.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse value Is DBNull.Value Then
            Return ""
        End If
        ' Doubling each quote keeps the literal closed at the right place, e.g. O'Neil becomes
        ' O''Neil, which the database reads back as O'Neil.
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Formats a value to sit unquoted in a VALUES list. Null or DBNull gives Null, so the row is
    ''' copied with that column empty.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        If value Is Nothing OrElse value Is DBNull.Value Then
            Return "Null"
        End If
        ' Without this branch Convert.ToDecimal would turn True into 1 and False into 0; here CStr
        ' writes the words True or False unquoted.
        If TypeOf value Is Boolean Then
            Return CStr(value)
        End If
        ' The invariant culture keeps the decimal point a dot on every machine, e.g. 12.5 stays
        ' "12.5". A comma separator would split one value into two inside the VALUES list. A
        ' string that cannot be parsed as a number throws, and the Catch in cmdstart_Click ends
        ' the run.
        Return Convert.ToDecimal(value, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    Private Sub FrmDBMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdborrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdborrow.Click
        ' Cancelling the dialog leaves the path box as it was.
        If Me.OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtpath.Text = Me.OFD.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '开始迁移旧数据
    Private Sub cmdstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstart.Click
        ' A blank path ends the click silently, with no message and nothing opened.
        If txtpath.Text.Trim().Length = 0 Then
        ElseIf Not (File.Exists(txtpath.Text.Trim())) Then
            ' Shown only when a non-blank path names no existing file; the user can correct the
            ' box and click again.
            MsgBox("旧数据库文件路径不正确，请重新输入！", MsgBoxStyle.Exclamation)
        Else
            ' Drops the object left by an earlier click before the new one is made for the current
            ' path.
            mdbold = Nothing
            ' The chosen path is appended as the Data Source of a Jet 4.0 OLE DB connection
            ' string, so the old file is opened as an Access database.
            mdbold = New DB_Access("Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Jet OLEDB:Database Password='<db-password>';Data Source=" & txtpath.Text)
            ' Answering No ends the click here, before any table in the new database is deleted.
            If MsgBox("迁移操作无法回退，您确定要开始迁移吗？", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
                Try
                    lst1.Items.Add("开始分析旧数据库...")
                    '判断旧数据库是否合法
                    Dim dttmp As DataTable = mdbold.RunSelect("select MSYSOBJECTS.name from msysobjects where MSysObjects.type=1", "dttmp")
                    '用它判断该文件是否能连接并是本帐务系统的数据库
                    If dttmp Is Nothing Then
                        ' A Nothing result is how the code detects an old file it could not query.
                        ' In that case no table is touched, but the change flag below is still
                        ' set.
                        lst1.Items.Add("分析旧数库库失败,迁移中止！")
                    Else
                        lst1.Items.Add("旧数据库分析成功，开始迁移数据...")

                        '开始迁移各个表
                        For Each drow As DataRow In dttmp.Rows
                            ' Tables are handled in the order msysobjects returns them, not in the
                            ' order of these Cases. Any name with no matching Case is skipped, and
                            ' a recognized table missing from the old file leaves its new
                            ' counterpart untouched.
                            Select Case drow("name")
                                Case "users" '迁移用户

                                    ' Every Case follows the same order: read the old table,
                                    ' delete all rows of the new one, then insert. If the read
                                    ' returns Nothing, the new table has still been emptied and
                                    ' stays empty.
                                    Dim dtuser As DataTable = mdbold.RunSelect("select * from users", "dttmp")
                                    lst1.Items.Add("清除当前用户...")
                                    mdbnew.RunInsertOrDelete("delete from users")
                                    lst1.Items.Add("迁移用户数据...")
                                    If Not (dtuser Is Nothing) Then
                                        For Each dr As DataRow In dtuser.Rows
                                            ' No column list is given, so the values must line up
                                            ' with the new users table's column order: name,
                                            ' password, then rights unquoted through SqlNumber.
                                            mdbnew.RunInsertOrDelete("insert into users values('" & SqlText(dr("username")) & "','" & SqlText(dr("password")) & "'," & SqlNumber(dr("rights")) & ")")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移用户数据成功！")
                                Case "InOut_Item" '迁移收支项目
                                    Dim dttmp2 As DataTable = mdbold.RunSelect("select * from inout_item", "dttmp")
                                    lst1.Items.Add("清除当前收支项目...")
                                    mdbnew.RunInsertOrDelete("delete from inout_item")
                                    lst1.Items.Add("迁移收支项目...")
                                    If Not (dttmp2 Is Nothing) Then
                                        For Each dr As DataRow In dttmp2.Rows
                                            ' Five text values inserted by position, so the new
                                            ' inout_item table must have exactly these columns in
                                            ' this order.
                                            mdbnew.RunInsertOrDelete("insert into inout_item values('" & SqlText(dr("bh")) & "','" & SqlText(dr("names")) & "','" & SqlText(dr("belonguser")) & "','" & SqlText(dr("belongtype")) & "','" & SqlText(dr("explan")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移收支项目成功！")

                                Case "InOut_Log" '迁移收支登记记录
                                    Dim dttmp3 As DataTable = mdbold.RunSelect("select * from inout_log", "dttmp")
                                    lst1.Items.Add("清除当前收支登记记录...")
                                    mdbnew.RunInsertOrDelete("delete from inout_log")
                                    lst1.Items.Add("迁移收支登记记录...")
                                    If Not (dttmp3 Is Nothing) Then
                                        ' Older files name the remark column memo and newer ones
                                        ' memos. The scan below decides which name to read, and
                                        ' either way the value lands in the new memos column.
                                        Dim bHasOldcap As Boolean
                                        Dim dccolumn As DataColumn
                                        ' Caption is compared, which for a column filled from a
                                        ' query is normally its column name; the loop stops at the
                                        ' first match.
                                        For Each dccolumn In dttmp3.Columns
                                            If dccolumn.Caption = "memo" Then
                                                bHasOldcap = True
                                                Exit For
                                            End If
                                        Next

                                        ' Both branches differ only in the source column read
                                        ' last, memo versus memos.
                                        If bHasOldcap = True Then
                                            For Each dr As DataRow In dttmp3.Rows
                                                mdbnew.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("itemname")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("paytype")) & "','" & SqlText(dr("logtype")) & "','" & SqlText(dr("memo")) & "')")
                                            Next
                                        Else '新的日志
                                            ' Files without a memo column are assumed to carry
                                            ' memos; if that column is absent too, dr("memos")
                                            ' throws and the run stops.
                                            For Each dr As DataRow In dttmp3.Rows
                                                mdbnew.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("itemname")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("paytype")) & "','" & SqlText(dr("logtype")) & "','" & SqlText(dr("memos")) & "')")
                                            Next
                                        End If
                                    End If
                                    lst1.Items.Add("迁移收支登记记录成功！")
                                Case "Syslog" '迁移日志
                                    Dim dttmp5 As DataTable = mdbold.RunSelect("select * from syslog", "dttmp")
                                    lst1.Items.Add("清除当前日志...")
                                    mdbnew.RunInsertOrDelete("delete from syslog")
                                    lst1.Items.Add("迁移日志...")
                                    If Not (dttmp5 Is Nothing) Then
                                        For Each dr As DataRow In dttmp5.Rows
                                            ' Only the four listed columns are written, so any
                                            ' other columns of the new syslog table take their
                                            ' defaults.
                                            mdbnew.RunInsertOrDelete("insert into syslog (rq,sj,users,texts) values('" & SqlText(dr("rq")) & "','" & SqlText(dr("sj")) & "','" & SqlText(dr("users")) & "','" & SqlText(dr("texts")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移日志成功!")
                                Case "BankInfo" '迁移银行资料
                                    Dim dttmp6 As DataTable = mdbold.RunSelect("select * From bankinfo", "dttmp")
                                    lst1.Items.Add("清除当前银行资料...")
                                    mdbnew.RunInsertOrDelete("delete from bankinfo")
                                    lst1.Items.Add("迁移银行资料...")
                                    If Not (dttmp6 Is Nothing) Then
                                        For Each dr As DataRow In dttmp6.Rows
                                            ' Six positional values, all quoted as text, including
                                            ' charge.
                                            mdbnew.RunInsertOrDelete("insert into bankinfo values('" & SqlText(dr("bankname")) & "','" & SqlText(dr("account")) & "','" & SqlText(dr("startname")) & "','" & SqlText(dr("charge")) & "','" & SqlText(dr("memo")) & "','" & SqlText(dr("users")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移银行资料成功！")
                                Case "PlanMain" '迁移收支预算主表
                                    Dim dttmp7 As DataTable = mdbold.RunSelect("select * from planmain", "dttmp")
                                    lst1.Items.Add("清除当前收支预算主表...")
                                    mdbnew.RunInsertOrDelete("delete from planmain")
                                    lst1.Items.Add("迁移收支预算主表...")
                                    If Not (dttmp7 Is Nothing) Then
                                        For Each dr As DataRow In dttmp7.Rows
                                            ' totalmoney and defaultplan go through SqlNumber; a
                                            ' Boolean defaultplan is written as True or False and
                                            ' a null one as Null.
                                            mdbnew.RunInsertOrDelete("insert into planmain values('" & SqlText(dr("bh")) & "','" & SqlText(dr("mc")) & "'," & SqlNumber(dr("totalmoney")) & ",'" & SqlText(dr("memo")) & "','" & SqlText(dr("plantype")) & "'," & SqlNumber(dr("defaultplan")) & ")")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移收支预算主表成功！")
                                Case "PlanDetails" '迁移收支预算明细表
                                    Dim dttmp8 As DataTable = mdbold.RunSelect("select * From plandetails", "dttmp")
                                    lst1.Items.Add("清除当前收支预算明细表...")
                                    mdbnew.RunInsertOrDelete("delete from plandetails")
                                    lst1.Items.Add("迁移收支预算明细表...")
                                    If Not (dttmp8 Is Nothing) Then
                                        For Each dr As DataRow In dttmp8.Rows
                                            ' planmoney is the only unquoted value; the other four
                                            ' are positional text.
                                            mdbnew.RunInsertOrDelete("insert into plandetails values('" & SqlText(dr("bh")) & "','" & SqlText(dr("itembh")) & "','" & SqlText(dr("names")) & "'," & SqlNumber(dr("planmoney")) & ",'" & SqlText(dr("memo")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移收支预算明细表成功！")
                                Case "InOutCharge" '迁移月收支小计表
                                    Dim dttmp9 As DataTable = mdbold.RunSelect("select * from inoutcharge", "dttmp")
                                    lst1.Items.Add("清除当前月收支小计表...")
                                    mdbnew.RunInsertOrDelete("delete from inoutcharge")
                                    lst1.Items.Add("迁移月收支小计表...")
                                    If Not (dttmp9 Is Nothing) Then
                                        For Each dr As DataRow In dttmp9.Rows
                                            ' months is written as a number, so a stored value
                                            ' like 202301 goes in unquoted, while items and types
                                            ' stay text.
                                            mdbnew.RunInsertOrDelete("insert into inoutcharge (months,moneys,items,types) values(" & SqlNumber(dr("months")) & "," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("items")) & "','" & SqlText(dr("types")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移月收支小计表成功！")
                                Case "Lend" '迁移借款表
                                    Dim dttmp10 As DataTable = mdbold.RunSelect("select * from lend", "dttmp")
                                    lst1.Items.Add("清除当前借款表...")
                                    mdbnew.RunInsertOrDelete("delete from lend")
                                    lst1.Items.Add("迁移借款表...")
                                    If Not (dttmp10 Is Nothing) Then
                                        For Each dr As DataRow In dttmp10.Rows
                                            ' status is cast to Boolean and its hash code is used,
                                            ' which is 1 for True and 0 for False. A DBNull status
                                            ' makes the cast throw, which ends the whole migration
                                            ' through the Catch.
                                            mdbnew.RunInsertOrDelete("insert into lend (dates,operator,inman,outman,moneys,paydate,status,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("inman")) & "','" & SqlText(dr("outman")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("paydate")) & "'," & CType(dr("status"), Boolean).GetHashCode() & ",'" & SqlText(dr("memos")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移借款表成功！")
                                Case "CashCharge" '迁移现金余额表
                                    Dim dttmp11 As DataTable = mdbold.RunSelect("select * from cashcharge", "dttmp")
                                    lst1.Items.Add("清除当前现金余额表...")
                                    mdbnew.RunInsertOrDelete("delete from cashcharge")
                                    lst1.Items.Add("迁移现金余额表...")
                                    If Not (dttmp11 Is Nothing) Then
                                        For Each dr As DataRow In dttmp11.Rows
                                            ' The table is copied as a single numeric column per
                                            ' row, in the old row order.
                                            mdbnew.RunInsertOrDelete("insert into cashcharge values(" & SqlNumber(dr("moneys")) & ")")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移现金余额表成功！")
                                Case "Bankinout_log" '迁移银行存取款明细表
                                    Dim dttmp13 As DataTable = mdbold.RunSelect("select * from bankinout_log", "dttmp")
                                    lst1.Items.Add("清除当前银行存取款明细表...")
                                    mdbnew.RunInsertOrDelete("delete from bankinout_log")
                                    lst1.Items.Add("迁移银行存取款明细表...")
                                    If Not (dttmp13 Is Nothing) Then
                                        ' Same memo versus memos detection as for the income and
                                        ' expense log, applied to bank deposit and withdrawal
                                        ' rows.
                                        Dim bHasOldcap As Boolean
                                        Dim dccolumn As DataColumn
                                        For Each dccolumn In dttmp13.Columns
                                            If dccolumn.Caption = "memo" Then
                                                bHasOldcap = True
                                                Exit For
                                            End If
                                        Next

                                        ' Only the last value differs between the branches; moneys
                                        ' is the single unquoted column.
                                        If bHasOldcap = True Then
                                            For Each dr As DataRow In dttmp13.Rows
                                                mdbnew.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("account")) & "','" & SqlText(dr("types")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("memo")) & "')")
                                            Next
                                        Else
                                            For Each dr As DataRow In dttmp13.Rows
                                                mdbnew.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("account")) & "','" & SqlText(dr("types")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("memos")) & "')")
                                            Next
                                        End If
                                    End If
                                    lst1.Items.Add("迁移银行存取款明细表成功！")
                                Case "FundInfo" '迁移证券资料
                                    Dim dttmp14 As DataTable = mdbold.RunSelect("select * from fundinfo", "dttmp")
                                    lst1.Items.Add("清除当前证券资料...")
                                    mdbnew.RunInsertOrDelete("delete from fundinfo")
                                    lst1.Items.Add("迁移证券资料...")
                                    If Not (dttmp14 Is Nothing) Then
                                        For Each dr As DataRow In dttmp14.Rows
                                            ' dwjz and fe are numeric and written unquoted; dm,
                                            ' mc, grrq and bz are quoted text.
                                            mdbnew.RunInsertOrDelete("insert into fundinfo (dm,mc,dwjz,fe,grrq,bz) values('" & SqlText(dr("dm")) & "','" & SqlText(dr("mc")) & "'," & SqlNumber(dr("dwjz")) & "," & SqlNumber(dr("fe")) & ",'" & SqlText(dr("grrq")) & "','" & SqlText(dr("bz")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移证券资料成功！")
                                Case "FundLog" '迁移证券交易记录
                                    Dim dttmp15 As DataTable = mdbold.RunSelect("select * from fundlog", "dttmp")
                                    lst1.Items.Add("清除当前证券交易记录...")
                                    mdbnew.RunInsertOrDelete("delete from fundlog")
                                    lst1.Items.Add("迁移证券交易记录...")
                                    If Not (dttmp15 Is Nothing) Then
                                        For Each dr As DataRow In dttmp15.Rows
                                            ' Columns are read by index, so the old fundlog's
                                            ' first ten columns must already be in the new table's
                                            ' order. Indexes 2 and 3 are numeric, and an old table
                                            ' with fewer than ten columns throws here.
                                            mdbnew.RunInsertOrDelete("insert into fundlog values('" & SqlText(dr(0)) & "','" & SqlText(dr(1)) & "'," & SqlNumber(dr(2)) & "," & SqlNumber(dr(3)) & ",'" & SqlText(dr(4)) & "','" & SqlText(dr(5)) & "','" & SqlText(dr(6)) & "','" & SqlText(dr(7)) & "','" & SqlText(dr(8)) & "','" & SqlText(dr(9)) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移证券交易记录成功！")
                                Case "Plan_Month" '迁移预算分配表
                                    Dim dttmp16 As DataTable = mdbold.RunSelect("select * from plan_month", "dttmp")
                                    lst1.Items.Add("清除当前预算分配表...")
                                    mdbnew.RunInsertOrDelete("delete from plan_month")
                                    lst1.Items.Add("迁移预算分配表...")
                                    If Not (dttmp16 Is Nothing) Then
                                        For Each dr As DataRow In dttmp16.Rows
                                            ' The first four old columns are copied by index as
                                            ' text into the new plan_month table's columns, by
                                            ' position.
                                            mdbnew.RunInsertOrDelete("insert into plan_month values('" & SqlText(dr(0)) & "','" & SqlText(dr(1)) & "','" & SqlText(dr(2)) & "','" & SqlText(dr(3)) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移预算分配表成功！")
                                Case "BankChange" '迁移银行转帐记录
                                    ' Reusing the name dttmp7 is allowed because each Case body is
                                    ' its own scope.
                                    Dim dttmp7 As DataTable = mdbold.RunSelect("select * From bankchange", "dttmp")
                                    lst1.Items.Add("清除当前银行转帐记录...")
                                    mdbnew.RunInsertOrDelete("delete from bankchange")
                                    lst1.Items.Add("迁移银行转帐记录...")
                                    If Not (dttmp7 Is Nothing) Then
                                        For Each dr As DataRow In dttmp7.Rows
                                            mdbnew.RunInsertOrDelete("insert into bankchange (dates,operator,outaccount,inaccount,moneys,memos) values('" & SqlText(dr("dates")) & "','" & SqlText(dr("operator")) & "','" & SqlText(dr("outaccount")) & "','" & SqlText(dr("inaccount")) & "'," & SqlNumber(dr("moneys")) & ",'" & SqlText(dr("memos")) & "')")
                                        Next
                                    End If
                                    lst1.Items.Add("迁移银行转帐记录成功！")

                            End Select
                        Next
                    End If
                    ' Reached after every confirmed run that throws nothing, including a run where
                    ' the analysis failed.
                    MainForm.ISchange = True
                    ' At least one progress line was added above, so Count - 1 is a valid index
                    ' and the latest message ends up selected.
                    lst1.SelectedIndex = lst1.Items.Count - 1
                Catch ex As Exception
                    ' Any failure stops the loop where it is. Tables finished before it keep their
                    ' migrated rows, and the table in progress may be left emptied or partly
                    ' filled.
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub
End Class
