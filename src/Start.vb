''' <summary>
''' Shows the logon form first and the main form only if logon set IsLogon, and appends timestamped
''' entries to the syslog table.
''' </summary>
Module Start
	Public IsLogon As Boolean
	Public CuserRight As Short
	Public CuserName As String
	Public IsChange As Boolean = False
	<STAThread()> _
	Sub main()
		Application.Run(Logon.Instance)
		If IsLogon Then
			Application.Run(MainForm.Instanse)
		Else
			Application.Exit()
		End If
	End Sub
	Public Sub SysLog(ByVal _text As String)
		Dim MyDb As New DB_Access
		' Quotes are doubled so apostrophes stay inside their SQL literals.
		MyDb.RunInsertOrDelete("insert into syslog values('" & Format(Now, "yyyy-MM-dd") & "','" & Format(Now, "HH:mm:ss") & "','" & Replace(CuserName, "'", "''") & "','" & Replace(_text, "'", "''") & "')")
	End Sub

End Module
