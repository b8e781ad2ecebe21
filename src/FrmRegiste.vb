' Checks a registration code against the one that MyRegiste derives from the entered number. On a
' match, it saves both values to S.xy in the application folder. On load, it reads that file back
' to refill the boxes. The link labels open fixed pages or a mail link.
Partial Public Class FrmRegiste

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region

#Region "事件"
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Starts the browser by executable name, so it depends on that program being found on the
        ' system path.
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://auction1.taobao.com/auction/item_detail-0000.jhtml")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://www.pceggs.cn/0000000/")
    End Sub

    Private Sub cmdregiste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdregiste.Click
        ' An empty or blank number does nothing at all and shows no message.
        If Me.txtno.Text.Trim.Length > 0 Then
            If Me.txtma.Text.Trim.Length > 0 Then
                Dim rs As New MyRegiste(Me.txtno.Text.Trim)
                ' Both sides are trimmed, then compared as exact, case-sensitive strings.
                If Me.txtma.Text.Trim = rs.GetMa() Then
                    MsgBox("注册成功！谢谢您的支持，祝您中大奖！")
                    Dim ds As New DataSet
                    Dim dt As New DataTable
                    ds.Tables.Add(dt)
                    dt.Columns.Add("no", Type.GetType("System.String"))
                    dt.Columns.Add("ma", Type.GetType("System.String"))
                    Dim dr As DataRow
                    dr = dt.NewRow
                    dr("no") = Me.txtno.Text.Trim
                    dr("ma") = Me.txtma.Text.Trim
                    dt.Rows.Add(dr)
                    ' Overwrites any earlier file with one table holding this single row.
                    ds.WriteXml(Application.StartupPath + "\S.xy")
                Else
                    MsgBox("注册失败，请注册蛋蛋号后联系作者获取注册码！")
                End If
            Else
                MsgBox("注册失败，请注册蛋蛋号后联系作者获取注册码！")
            End If
        End If
    End Sub

    Private Sub FrmRegiste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(Application.StartupPath + "\S.xy") Then
            Dim ds As New DataSet
            ' The saved code is only put back into the boxes and is not checked again here.
            ds.ReadXml(Application.StartupPath + "\S.xy")
            ' Expects table zero to hold at least one row with the no and ma columns, as written
            ' by cmdregiste_Click.
            Me.txtno.Text = ds.Tables(0).Rows(0).Item("no")
            Me.txtma.Text = ds.Tables(0).Rows(0).Item("ma")
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://wpa.qq.com/msgrd?V=1&Uin=1234567890")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' A bare mailto target is handed to the shell, which opens the default mail handler.
        System.Diagnostics.Process.Start("mailto:author@mail.example")
    End Sub
#End Region

End Class
