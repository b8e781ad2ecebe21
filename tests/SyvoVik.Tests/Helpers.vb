<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers Mono's modal message boxes while an action runs, keeping each box's text. Each box takes
''' the next answer given, OK once they are used up.
''' </summary>
Public Class MsgBoxes
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly _answers As Queue(Of MsgBoxResult)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Private Sub New(ByVal answers() As MsgBoxResult)
        _answers = New Queue(Of MsgBoxResult)(answers)
    End Sub

    Public Shared Function Answer(ByVal action As Action, ByVal ParamArray answers() As MsgBoxResult) As List(Of String)
        Dim boxes As New MsgBoxes(answers)
        boxes._timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            boxes._timer.Dispose()
        End Try
        Return boxes.Texts
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Texts.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), MsgBoxResult.Ok)
                Return
            End If
        Next
    End Sub
End Class

''' <summary>
''' A fresh account.mdb from account.sql beside the program, with the program's files of earlier
''' tests removed, and the windows of earlier tests closed.
''' </summary>
Public Module Fresh
    Public Function Db() As DB_Access
        Return New DB_Access
    End Function

    Public Sub Begin()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        SyvoVik.Start.IsLogon = False
        MainForm.ISchange = False
        For Each name As String In {"account.mdb", "S.xy", "Text.xy"}
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, name))
        Next
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "account.mdb"))
            conn.Open()
            Using cmd As Mono.Data.Sqlite.SqliteCommand = conn.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "account.sql"))
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Logs on as demo through the logon window and opens the main window as Start.main does.</summary>
    Public Function MainWindow() As MainForm
        Dim logon As Logon = Logon.Instance
        logon.Show()
        logon.txtusername.Text = "demo"
        logon.cmdok.PerformClick()
        Dim main As MainForm = MainForm.Instanse
        main.Show()
        main.TimRegiste.Enabled = False
        Return main
    End Function
End Module

Public Module Ui
    ''' <summary>Lets the windows' timers and events run for the given time.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
