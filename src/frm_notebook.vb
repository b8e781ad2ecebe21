' Keeps a single note in the txt box across runs: Load restores it from an XML file beside the
' executable, and Closing writes the trimmed text back to the same file.
Imports System.IO
Public Class Frm_NoteBook
	Inherits System.Windows.Forms.Form

    Dim Ds As New DataSet
    Dim S_file As String = Application.StartupPath + "\Text.xy"
    Dim DT As DataTable

    Private Sub Frm_NoteBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(S_file) Then
            Ds.ReadXml(S_file)
            If Ds.Tables.Count > 0 Then
                DT = Ds.Tables(0)
                ' Only the first column of the first row is restored; any other rows or columns
                ' read from the file are left untouched.
                txt.Text = DT.Rows(0).Item(0)
            Else
                Ds.Tables.Add(New DataTable)
                DT = Ds.Tables(0)
                DT.Columns.Add("text", GetType(System.String))
            End If
        Else
            ' Creates the one-column table that Closing relies on when it writes to Item(0).
            Ds.Tables.Add(New DataTable)
            DT = Ds.Tables(0)
            DT.Columns.Add("text", GetType(System.String))
        End If
    End Sub

    Private Sub Frm_NoteBook_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim DR As DataRow
        ' Row 0 is updated if it exists and a row is added only when the table is empty, so the
        ' saved note always sits in the first row.
        If DT.Rows.Count > 0 Then
            DR = DT.Rows(0)
            DR.BeginEdit()
            DR.Item(0) = txt.Text.Trim
            DR.EndEdit()
        Else
            DR = DT.NewRow
            DR.Item(0) = txt.Text.Trim
            DT.Rows.Add(DR)
        End If
        ' Rewrites the whole DataSet to the file on every close.
        Ds.WriteXml(S_file)
    End Sub
End Class
