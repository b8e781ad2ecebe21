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
''' tests removed and their windows closed; then the program's windows as Start.main opens them.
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
        Script(IO.Path.Combine(Application.StartupPath, "account.mdb"), IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "account.sql")))
    End Sub

    ''' <summary>Runs SQL on a database file, making the file when it is missing.</summary>
    Public Sub Script(ByVal file As String, ByVal sql As String)
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            conn.Open()
            Using cmd As Mono.Data.Sqlite.SqliteCommand = conn.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Rows(ByVal sql As String) As DataRowCollection
        Return Db.RunSelect(sql, "t").Rows
    End Function

    ''' <summary>Logs on through the logon window and opens the main window as Start.main does.</summary>
    Public Function MainWindow(Optional ByVal user As String = "demo") As MainForm
        Dim logon As Logon = Logon.Instance
        logon.Show()
        logon.txtusername.Text = user
        logon.cmdok.PerformClick()
        Dim main As MainForm = MainForm.Instanse
        main.Show()
        main.TimRegiste.Enabled = False
        Return main
    End Function

    ''' <summary>The window of the given type that the main window opened last from a menu.</summary>
    Public Function Opened(Of T As Form)(ByVal main As MainForm) As T
        Return main.OwnedForms.OfType(Of T)().Last()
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

    ''' <summary>Raises a control's event through its protected On... method, as a key or a popup does.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Public Sub Pick(ByVal list As ListView, ByVal index As Integer)
        list.Items(index).Selected = True
    End Sub

    ''' <summary>
    ''' Clicks a row as Mono raises it: the button goes down on the list's item area, for a right-click the
    ''' context menu pops up and the item is chosen, then the button comes up.
    ''' </summary>
    Public Sub ClickRow(ByVal list As ListView, ByVal index As Integer, ByVal button As MouseButtons, Optional ByVal item As MenuItem = Nothing)
        Dim area As Control = GetType(ListView).GetField("item_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(list)
        Dim at As Point = area.PointToClient(list.PointToScreen(list.Items(index).Bounds.Location + New Size(2, 2)))
        Raise(area, "OnMouseDown", New MouseEventArgs(button, 1, at.X, at.Y, 0))
        If item IsNot Nothing Then
            Raise(list.ContextMenu, "OnPopup", EventArgs.Empty)
            item.PerformClick()
        End If
        Raise(area, "OnMouseUp", New MouseEventArgs(button, 1, at.X, at.Y, 0))
        Application.DoEvents()
    End Sub

    ''' <summary>Types a path into Mono's open-file dialog while it shows, and presses its Open button.</summary>
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal path As String)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = path
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
    End Sub
End Module

''' <summary>
''' Acts in the modal window of type T that an action opens, then closes it so the action returns. An
''' assertion that fails inside is thrown again once the action has returned.
''' </summary>
Public Class Within(Of T As Form)
    Private _act As Action(Of T)
    Private _before As List(Of Form)
    Private _error As Exception
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Public Shared Sub Run(ByVal open As Action, ByVal act As Action(Of T))
        Dim w As New Within(Of T) With {._act = act, ._before = Application.OpenForms.Cast(Of Form).ToList()}
        w._timer.Start()
        Try
            open()
        Finally
            w._timer.Dispose()
        End Try
        If w._error IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(w._error).Throw()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso Not _before.Contains(x))
        If f Is Nothing Then Return
        _timer.Stop()
        Try
            _act(f)
        Catch ex As Exception
            _error = ex
        End Try
        f.Close()
    End Sub
End Class
