''' <summary>
''' Shows a login dialog that looks up the typed username in the users table and compares the
''' trimmed password text with the stored one. On a match, it sets IsLogon, CuserRight and CuserName
''' and closes the form. An unknown user or a wrong password increments LogonCount, and the form
''' closes once the count reaches three. Instance returns one shared form and builds a new one after
''' the previous one is disposed.
''' </summary>
Public Class Logon
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private LogonCount As Short = 0
    Private mdb As New DB_Access
    Public Shared _logonForm As Logon

    Public Shared ReadOnly Property Instance() As Form
        Get
            If (_logonForm Is Nothing OrElse _logonForm.IsDisposed) Then
                _logonForm = New Logon()
            End If
            Instance = _logonForm
        End Get
    End Property

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub Logon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim n As Short
        Dim rd As New Random
        ' Next(0, 2) returns 0 or 1, so the background is one of the first two images in img1.
        n = rd.Next(0, 2)
        Me.BackgroundImage = img1.Images.Item(n)
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If txtusername.Text.Trim.Length = 0 Then
            MsgBox("请先输入用户帐号！", MsgBoxStyle.Exclamation)
            txtusername.Focus()
            Return
        End If
        Try
            ' Single quotes are doubled, so a name like O'Neil becomes O''Neil inside the SQL
            ' literal.
            Dim dt As DataTable = mdb.RunSelect("select * from users where username='" & Me.txtusername.Text.Trim.Replace("'", "''") & "'", "dttmp")
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' A NULL password is treated as empty, so a blank or all-space password box
                ' matches it.
                If IsDBNull(dr("password")) Then
                    dr("password") = ""
                End If
                If Me.txtpassword.Text.Trim = dr("password") Then
                    IsLogon = True
                    CuserRight = dr("rights")
                    CuserName = dr("username")
                    Me.Close()
                Else
                    MsgBox("密码错误，请重新输入！", MsgBoxStyle.Information)
                    LogonCount += 1
                    txtpassword.Focus()
                    Me.txtpassword.SelectAll()
                End If
            Else
                MsgBox("查无此用户，请重新输入！", MsgBoxStyle.Exclamation)
                txtusername.Focus()
                Me.txtusername.SelectAll()
                LogonCount += 1
            End If
            ' LogonCount persists across clicks, so the third failure closes the form without
            ' setting IsLogon.
            If LogonCount >= 3 Then
                MsgBox("非法用户，程序将自动退出！", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

End Class
