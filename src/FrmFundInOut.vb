''' <summary>
''' Records buy or sell trades of securities from one form whose mode, "in" for buying or "out" for
''' selling, is fixed by the constructor and selects the log type, the window title and the sign of
''' every balance change. On load it fills the security and bank-account lists and shows the
''' matching fundlog rows from three days before the chosen date onward. Confirming writes a log
''' row, moves the cash or bank balance by the total and the security's share count by the shares,
''' then reloads the list. Deleting a listed trade first reverses those two balance changes and then
''' removes its log row; both paths set MainForm.ISchange.
''' </summary>
Public Class FrmFundInOut

    Public Sub New(ByVal _opentype As String)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Stored before Load runs; a value other than "in" or "out" leaves the title unchanged,
        ' loads no trades and makes confirm and delete write nothing.
        Opentype = _opentype
        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Dim mdb As New DB_Access
    ''' <summary>
    ''' Rows keep the order in which Load adds them to cmbitem, so cmbitem.SelectedIndex is used
    ''' directly as a row index into this table.
    ''' </summary>
    Dim DTfund As New DataTable
    Dim Dtbank As New DataTable
    ''' <summary>
    ''' Row i here is list item i, because ShowText adds one item per row in order; MenuDEL relies
    ''' on this to find the row behind the selected item.
    ''' </summary>
    Dim DTmain As New DataTable
    Dim Opentype As String

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b; Nothing and DBNull both become an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    Private Sub FrmFundInOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTfund = mdb.RunSelect("select * from fundinfo", "dttmp")
        Dtbank = mdb.RunSelect("select * from bankinfo", "dttmp")
        Dim dr As DataRow
        ' The Nothing checks let the form open with empty lists when a query returns no table.
        If Not DTfund Is Nothing Then
            For Each dr In DTfund.Rows
                cmbitem.Items.Add(dr("dm") & " " & dr("mc"))
            Next
        End If

        If Not Dtbank Is Nothing Then
            For Each dr In Dtbank.Rows
                cmbbank.Items.Add(dr("account"))
            Next
        End If
        dtdate.Value = Today
        ' The operator name is prefilled and later stored in the czy column of each new trade.
        txtname.Text = Start.CuserName
        If Opentype = "in" Then
            Me.Text = "证券买入"
        ElseIf Opentype = "out" Then
            Me.Text = "证券卖出"
        End If
        GetDatas()
        ShowText()
    End Sub

    Friend Sub GetDatas()
        If Opentype = "in" Then
            DTmain.Clear()
            ' The date is compared as yyyy-MM-dd text, so for a chosen date of the 10th every buy
            ' dated the 7th or later is shown, including any dated after the 10th.
            DTmain = mdb.RunSelect("select * from fundlog where rq>='" & Format(dtdate.Value.AddDays(-3), "yyyy-MM-dd") & "' and czlx='买入'", "dttmp")

        ElseIf Opentype = "out" Then
            DTmain.Clear()
            DTmain = mdb.RunSelect("select * from fundlog where rq>='" & Format(dtdate.Value.AddDays(-3), "yyyy-MM-dd") & "' and czlx='卖出'", "dttmp")
        End If
    End Sub
    Friend Sub ShowText()
        lvw1.Items.Clear()
        Try
            ' Any exception while filling is shown in a message box, and the items added before it
            ' stay in the list.
            If DTmain.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In DTmain.Rows
                    Dim lv As New ListViewItem
                    lv.Text = dr("rq")
                    lv.SubItems.Add(dr("czy"))
                    lv.SubItems.Add(dr("mc"))
                    lv.SubItems.Add(dr("zje"))
                    lv.SubItems.Add(dr("zffs"))
                    lv.SubItems.Add(dr("bz"))
                    lvw1.Items.Add(lv)
                Next
                sta1.Panels(0).Text = "共有交易记录数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何交易记录！"

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If cmbitem.SelectedIndex = -1 Then
            MsgBox("请先选择证券名称！", MsgBoxStyle.Exclamation)
            cmbitem.Focus()
            Exit Sub
        End If
        ' Val gives 0 for empty or non-numeric text, so this rejects blank, zero and unparsable
        ' shares; the same holds for the total below.
        If Val(txtfe.Text) = 0 Then
            MsgBox("请先输入份额！", MsgBoxStyle.Exclamation)
            txtfe.Focus()
            txtfe.SelectAll()
            Exit Sub
        End If
        If Val(txttotal.Text) = 0 Then
            MsgBox("请先输入交易的总金额！", MsgBoxStyle.Exclamation)
            txttotal.Focus()
            txttotal.SelectAll()
            Exit Sub
        End If
        If Rbank.Checked = True Then
            If cmbbank.SelectedIndex = -1 Then
                MsgBox("请先选择交易所用的银行帐户！", MsgBoxStyle.Exclamation)
                cmbbank.Focus()
                Exit Sub
            End If
        End If
        ' Inserted values follow the fundlog column order dm, mc, dwjz, fe, zje, rq, czy, czlx,
        ' zffs, bz. When neither payment option is checked, no statement runs, yet the list is
        ' still reloaded and the change flag is set.
        If Rcash.Checked = True Then
            If Opentype = "in" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "','" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("mc")) & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "','买入','现金','" & SqlText(txtmemo.Text.Trim) & "')")
                '减去现金流动
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txttotal.Text))
                '增加基金份额
                mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & Val(txtfe.Text) & " where dm='" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "'")

            ElseIf Opentype = "out" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "','" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("mc")) & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "','卖出','现金','" & SqlText(txtmemo.Text.Trim) & "')")
                '增加现金流动
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txttotal.Text))
                '减少基金份额
                mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & Val(txtfe.Text) & " where dm='" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "'")
            End If
        ElseIf Rbank.Checked = True Then
            If Opentype = "in" Then
                ' For bank payments txtmemo holds the account picked in cmbbank, so the memo is
                ' both stored as bz and used to choose the bankinfo row; MenuDEL later reads the
                ' account back from bz.
                mdb.RunInsertOrDelete("insert into fundlog values('" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "','" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("mc")) & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "','买入','银行卡','" & SqlText(txtmemo.Text.Trim) & "')")
                '减去银行卡转帐
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txttotal.Text) & " where account='" & SqlText(txtmemo.Text.Trim) & "'")
                '增加基金份额
                mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & Val(txtfe.Text) & " where dm='" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "'")

            ElseIf Opentype = "out" Then
                mdb.RunInsertOrDelete("insert into fundlog values('" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "','" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("mc")) & "'," & Val(txtmoney.Text) & "," & Val(txtfe.Text) & "," & Val(txttotal.Text) & ",'" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "','卖出','银行卡','" & SqlText(txtmemo.Text.Trim) & "')")
                '增加银行卡转帐
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txttotal.Text) & " where account='" & SqlText(txtmemo.Text.Trim) & "'")
                '减少基金份额
                mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & Val(txtfe.Text) & " where dm='" & SqlText(DTfund.Rows(cmbitem.SelectedIndex)("dm")) & "'")
            End If
        End If

        ' Reloading reuses dtdate, so a trade dated outside the three-day window is saved but not
        ' listed.
        GetDatas()
        ShowText()
        MainForm.ISchange = True
    End Sub

    Private Sub Rbank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbank.CheckedChanged
        If Rbank.Checked = True Then
            txtmemo.Enabled = False
            ' Copies the chosen account into the memo and locks it, since the memo becomes the
            ' account key for the balance update.
            txtmemo.Text = cmbbank.SelectedItem
        End If
    End Sub

    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        txtmemo.Text = cmbbank.SelectedItem
        ' Choosing an account switches to bank payment, which also fires Rbank_CheckedChanged and
        ' disables the memo.
        Rbank.Checked = True
    End Sub

    Private Sub Rcash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rcash.CheckedChanged
        If Rcash.Checked = True Then
            txtmemo.Enabled = True
            ' Clears the account text left by bank mode so it is not saved as a cash memo.
            txtmemo.Text = ""
        End If
    End Sub

    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        ' Moves input straight to the unit price after a security is chosen.
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then
            If MsgBox("您真的要删除当前选中的记录吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Only the first selected item is handled, and its index picks the matching DTmain
                ' row.
                Dim tmpdr As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)
                If Opentype = "in" Then
                    ' A zffs value other than cash or bank card reverses no balance, yet the log
                    ' row is still deleted below.
                    If tmpdr("zffs") = "现金" Then
                        '恢复现金流动
                        mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & tmpdr("zje"))
                        '恢复基金份额
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & tmpdr("fe") & " where dm='" & SqlText(tmpdr("dm")) & "'")
                    ElseIf tmpdr("zffs") = "银行卡" Then
                        '更新基金份额
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe-" & tmpdr("fe") & " where dm='" & SqlText(tmpdr("dm")) & "'")
                        '恢复银行卡转帐
                        mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & tmpdr("zje") & " where account='" & SqlText(tmpdr("bz")) & "'")
                    End If
                ElseIf Opentype = "out" Then
                    If tmpdr("zffs") = "现金" Then
                        '恢复现金流动
                        mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & tmpdr("zje"))
                        '恢复基金份额
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & tmpdr("fe") & " where dm='" & SqlText(tmpdr("dm")) & "'")
                    ElseIf tmpdr("zffs") = "银行卡" Then
                        '更新基金份额
                        mdb.RunInsertOrDelete("update fundinfo set fe=fe+" & tmpdr("fe") & " where dm='" & SqlText(tmpdr("dm")) & "'")
                        '恢复银行卡转帐
                        mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & tmpdr("zje") & " where account='" & SqlText(tmpdr("bz")) & "'")
                    End If
                End If

                ' There is no key column; the row is matched by all its columns, so identical
                ' trades are all deleted together, and all but the one reversed above are written
                ' back.
                Dim li As Integer = mdb.RunInsertOrDelete("delete from fundlog where dm='" & SqlText(tmpdr("dm")) & "' and mc='" & SqlText(tmpdr("mc")) & "' and dwjz=" & tmpdr("dwjz") & " and zje=" & tmpdr("zje") & " and rq='" & SqlText(tmpdr("rq")) & "' and czy='" & SqlText(tmpdr("czy")) & "' and fe=? and czlx=? and zffs=? and bz=?", tmpdr("fe"), tmpdr("czlx"), tmpdr("zffs"), tmpdr("bz"))
                ' li is the number of rows the delete removed; with three identical trades li is
                ' 3, so two copies of the row are written back, and with li of 1 or 0 the loop
                ' does not run.
                For i As Integer = 2 To li
                    mdb.RunInsertOrDelete("insert into fundlog values(?,?,?,?,?,?,?,?,?,?)", tmpdr.ItemArray)
                Next

                ' Reloading rebuilds DTmain and the list together so their indexes match again for
                ' the next delete.
                GetDatas()
                ShowText()
                MainForm.ISchange = True
            End If
        End If
    End Sub
End Class
