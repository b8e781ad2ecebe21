' Records transfers between the bank accounts in bankinfo and keeps each account's charge balance
' in step with them. Loading fills both account pickers from bankinfo, then GetDatas reloads every
' bankchange row into DTmain and ShowText redraws the list from it. Saving a transfer inserts a
' bankchange row and moves the amount between the two charge values, and deleting a listed row
' reverses that move. Both changes end with GetDatas then ShowText, so list positions keep
' matching DTmain row positions.
Option Explicit On 
Public Class FrmBankChange
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Holds the rows shown in lvw1 in the same order, which MenuDEL relies on when it maps a
    ''' selected list index to a row.
    ''' </summary>
    Dim DTmain As New DataTable
    Private Sub FrmBankChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataRow
        Dim DTarea As DataTable
        DTarea = mdb.RunSelect("select * from bankinfo", "dttmp")
        If DTarea.Rows.Count > 0 Then
            For Each dr In DTarea.Rows
                cmbbank.Items.Add(dr("account"))
                cmbbank2.Items.Add(dr("account"))
            Next
        End If
        dtdate.Value = Today
        txtname.Text = Start.CuserName
        GetDatas()
        ShowText()
    End Sub
    Friend Sub GetDatas()
        DTmain.Clear()
        ' The whole table is reloaded rather than patched, so the list always reflects the current
        ' bankchange contents after any change.
        DTmain = mdb.RunSelect("select * From bankchange", "dttmp")
    End Sub
    Friend Sub ShowText()
        Dim dr As DataRow
        Dim lvi As ListViewItem
        Try
            lvw1.Items.Clear()
            ' With no rows, the list stays empty and the status panel shows a no-records message.
            If DTmain.Rows.Count > 0 Then
                For Each dr In DTmain.Rows
                    lvi = New ListViewItem
                    lvi.Text = dr("dates")
                    lvi.SubItems.Add(dr("operator"))
                    lvi.SubItems.Add(dr("outaccount"))
                    lvi.SubItems.Add(dr("inaccount"))
                    lvi.SubItems.Add(dr("moneys"))
                    lvi.SubItems.Add(dr("memos"))
                    lvw1.Items.Add(lvi)
                Next
                sta1.Panels(0).Text = "共有银行转帐记录数： " & DTmain.Rows.Count
            Else
                sta1.Panels(0).Text = "没有任何转帐记录!"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function SqlText(ByVal value As Object) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
        ' O'Neil becomes O''Neil.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If cmbbank.SelectedIndex < 0 Then
            MsgBox("请选择一个转出帐号！", MsgBoxStyle.Exclamation)
            cmbbank.Focus()
            Exit Sub
        End If
        If cmbbank2.SelectedIndex < 0 Then
            MsgBox("请选择一个转入帐号！", MsgBoxStyle.Exclamation)
            cmbbank2.Focus()
            Exit Sub
        End If
        ' Rejects a transfer from an account to itself, since the two charge updates below would
        ' cancel out.
        If cmbbank.SelectedItem = cmbbank2.SelectedItem Then
            MsgBox("转出帐号和转入帐号不能相同，请重新选择！", MsgBoxStyle.Exclamation)
            cmbbank.Focus()
            Exit Sub
        End If
        ' Val reads only the leading number, so text such as "abc" yields 0 and is rejected, while
        ' "12.5x" yields 12.5.
        If Val(txtmoney.Text) = 0 Then
            MsgBox("请输入转帐金额！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            txtmoney.SelectAll()
            Exit Sub
        End If
        If MsgBox("转出帐号： " & cmbbank.SelectedItem & vbCrLf & vbCrLf & "转入帐号： " & cmbbank2.SelectedItem & vbCrLf & vbCrLf & "转帐金额：" & Val(txtmoney.Text) & vbCrLf & vbCrLf & "您确定要转帐吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The amount is written unquoted as a number, and the text fields go through SqlText.
        mdb.RunInsertOrDelete("insert into bankchange (dates,operator,outaccount,inaccount,moneys,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text) & "','" & SqlText(cmbbank.SelectedItem) & "','" & SqlText(cmbbank2.SelectedItem) & "'," & Val(txtmoney.Text) & ",'" & SqlText(txtmemo.Text.Trim) & "')")
        ' Credits the in-account and then debits the out-account, so a transfer of 500 adds 500 to
        ' one charge and subtracts 500 from the other.
        mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank2.SelectedItem) & "'")
        mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
        GetDatas()
        ShowText()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then
            Try
                Dim dr As DataRow
                ' The selected list index picks the DTmain row, because ShowText added items in
                ' the table's row order.
                dr = DTmain.Rows(lvw1.SelectedItems(0).Index)
                mdb.RunInsertOrDelete("delete from bankchange where autoid=" & dr("autoid"))
                ' Reverses the original transfer: the out-account gets the amount back and the
                ' in-account loses it.
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & SqlText(dr("outaccount")) & "'")
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & SqlText(dr("inaccount")) & "'")
                GetDatas()
                ShowText()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub cmbbank2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank2.SelectedIndexChanged
        ' Choosing the in-account moves focus straight to the amount box with its text selected
        ' for overwriting.
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub

End Class
