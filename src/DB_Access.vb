Imports System.Data.OleDb

Public Class DB_Access

	''' <summary>
	''' The database file must sit in the application's startup folder. The second constructor
	''' replaces this whole string.
	''' </summary>
	Public ConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Jet OLEDB:Database Password='<db-password>';Data Source=" + System.Windows.Forms.Application.StartupPath + "\account.mdb"
	Private OLEConn As OleDbConnection

	Sub New()

	End Sub

	Sub New(ByVal _ConnectionString As String)
		ConnString = _ConnectionString
	End Sub

	''' <summary>
	''' open database
	''' </summary>
	''' <returns>connectionObject</returns>
	Friend Function OpenDataBase() As OleDbConnection
		' Each instance reuses one connection and reopens it when it is closed, instead of
		' creating a new one.
		If OLEConn Is Nothing Then
			OLEConn = New OleDbConnection
			OLEConn.ConnectionString = ConnString
			OLEConn.Open()
		Else
			If OLEConn.State = ConnectionState.Closed Then
				OLEConn.ConnectionString = ConnString
				OLEConn.Open()
			End If
		End If
		Return OLEConn
	End Function

	Public Function CloseDataBase() As Boolean
		Try
			If OLEConn.State <> ConnectionState.Closed Then
				OLEConn.Close()
				OLEConn.Dispose()
				Return True
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Function

	''' <summary>
	''' run select,return the table
	''' </summary>
	''' <param name="StrSQL">Select SQL</param>
	''' <param name="TableName">the SQL table name</param>
	Public Function RunSelect(ByVal StrSQL As String, ByVal TableName As String) As DataTable
		Try
			Dim ds_Custom As DataSet
			' create adapter
			Dim OleDataAdapter As New OleDbDataAdapter(StrSQL, OpenDataBase)
			ds_Custom = New DataSet
			' execute sql
			OleDataAdapter.Fill(ds_Custom, TableName)
			Return ds_Custom.Tables(TableName)
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			' The connection is closed after every query, so the next call reopens it. On failure
			' the message is shown and Nothing is returned.
			CloseDataBase()
		End Try
	End Function

	''' <summary>
	''' uses to Delete , Insert
	''' </summary>
	''' <param name="StrSQL">Delete or Insert SQL</param>
	''' <param name="Values">one value for each ? in the SQL, in order</param>
	Public Function RunInsertOrDelete(ByVal StrSQL As String, ByVal ParamArray Values() As Object) As Integer
		Dim OleDbCommand As New OleDbCommand
		Dim Result As Integer
		OleDbCommand.CommandText = StrSQL
		OleDbCommand.Connection = OpenDataBase()
		For Each Value As Object In Values
			OleDbCommand.Parameters.AddWithValue("?", Value)
		Next
		Try
			' The connection stays open after success. On error 0 is returned, which is the same
			' result as no affected rows.
			Result = OleDbCommand.ExecuteNonQuery
			OleDbCommand.Dispose()
			Return Result
		Catch ex As Exception
			MsgBox(ex.Message)
			CloseDataBase()
			Exit Function
		End Try

	End Function

End Class
