''' <summary>
''' Copies the application's account.mdb into a Backup folder beside the executable under
''' minute-stamped .bak names, lists those copies, and copies a chosen one back over account.mdb.
''' ShowList rebuilds the list when the tab named TP2 is selected. Each list item's text is the
''' 13-character stamp, which restore turns back into a file path, so backup, listing and restore
''' must name files the same way. Errors from file operations are shown in a message box rather than
''' raised.
''' </summary>
Public Class FrmRe_Backup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub cmdbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbackup.Click
        Try
            Dim path As String
            Dim targetpath As String
            ' The folder is created when absent so the copy below does not fail.
            path = System.Windows.Forms.Application.StartupPath & "\Backup"
            If IO.Directory.Exists(path) = False Then
                IO.Directory.CreateDirectory(path)
            End If

            Dim sourcepath As String = System.Windows.Forms.Application.StartupPath & "\account.mdb"
            ' The format gives 8 digits, a space and 4 digits, 13 characters in all; with ".bak"
            ' that makes the 17 characters ShowList cuts back.
            targetpath = path & "\" & Format(Now, "yyyyMMdd HHmm") & ".bak"

            ' Names resolve only to the minute, so a second backup within the same minute is
            ' refused instead of replacing the first.
            If IO.File.Exists(targetpath) Then
                MsgBox("备份最低间隔时间为一分钟，请稍后再试！", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If MsgBox("您确定要备份吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                IO.File.Copy(sourcepath, targetpath, True)
                MsgBox("备份完成！", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub MenuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRestore.Click
        If Me.lvw1.SelectedItems.Count > 0 Then
            Try
                Dim sourcepath As String
                Dim targetpath As String
                ' The item text is the stamp taken in ShowList, so appending ".bak" rebuilds the
                ' backup's full path.
                sourcepath = System.Windows.Forms.Application.StartupPath & "\Backup\" & Me.lvw1.SelectedItems(0).Text & ".bak"
                targetpath = System.Windows.Forms.Application.StartupPath & "\account.mdb"

                If MsgBox("您真的要将数据文件还原到当前选择的状态吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' Overwrite is true, so the current data file is replaced in full.
                    IO.File.Copy(sourcepath, targetpath, True)
                    MsgBox("还原成功！", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' 显示备份数据列表
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ShowList()
        Dim lvwit As ListViewItem
        Dim path As String
        Dim rs() As String
        Dim str As String
        Try
            Me.lvw1.Items.Clear()
            path = Application.StartupPath & "\Backup"
            If IO.Directory.Exists(path) Then
                rs = IO.Directory.GetFiles(path)
                If rs.Length > 0 Then
                    For Each str In rs
                        ' Only names ending in "bak" are listed.
                        If str.Substring(str.Length - 3) = "bak" Then
                            lvwit = New ListViewItem
                            ' Starting at Length-17 skips the 4-character ".bak" and takes the
                            ' 13-character stamp.
                            lvwit.Text = str.Substring(str.Length - 17, 13)
                            lvwit.ImageIndex = 0
                            Me.lvw1.Items.Add(lvwit)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TC1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TC1.SelectedIndexChanged
        ' The list reloads each time this tab is opened, so backups made since the last visit
        ' appear.
        If TC1.SelectedTab.Name = "TP2" Then
            Call ShowList()
        End If
    End Sub

End Class
