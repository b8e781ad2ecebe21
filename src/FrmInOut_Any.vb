''' <summary>
''' Draws an income or expense chart, chosen by the constructor argument "in" or "out". Load fills
''' the item list and shows an empty 31-point chart. The start button queries rows into DTmain,
''' wraps them in DVmain and forces cmbitem's SelectedIndexChanged. That handler filters DVmain per
''' month or per day, sums "moneys" and passes a label/value array to the chart. cmbstyle only
''' switches the chart type, and the two radio buttons enable or disable the date group gb2.
''' </summary>
Public Class FrmInOut_Any
    ''' <summary>
    ''' Set only in the constructor; a value other than "in" or "out" runs none of the queries, so
    ''' the chart only ever shows zeros.
    ''' </summary>
    Dim Opentype As String

    Sub New(ByVal _opentype As String)
        InitializeComponent()
        Opentype = _opentype
    End Sub
    Dim mdb As New DB_Access
    Dim DTitem As New DataTable
    Dim DTmain As New DataTable
    ''' <summary>
    ''' Stays Nothing until the start button is clicked, so item changes before that draw nothing.
    ''' </summary>
    Dim DVmain As DataView
    Private Sub FrmInOut_Any_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Opentype = "in" Then
            Me.Text = "收入分析"
            DTitem = mdb.RunSelect("select * from inout_item where belongtype='收入'", "dttmp")
        ElseIf Opentype = "out" Then
            Me.Text = "支出分析"
            DTitem = mdb.RunSelect("select * from inout_item where belongtype='支出'", "dttmp")
        End If
        If DTitem.Rows.Count > 0 Then
            For Each drtmp As DataRow In DTitem.Rows
                cmbitem.Items.Add(drtmp("names"))
            Next
        End If
        cmbstyle.SelectedIndex = 0
        ' Concatenates year, month and "01" and assigns it to a date, so the default range runs
        ' from the first of the current month to today.
        dtfrom.Value = Today.Year & "-" & Today.Month & "-01"
        dtto.Value = Today
        ' Untyped 31x2 array: column 0 holds labels D1..D31 and column 1 holds zero values, giving
        ' an empty chart frame before any query runs.
        Dim dd(30, 1)
        For i As Short = 0 To 30 Step 1
            dd(i, 0) = "D" & i + 1
            dd(i, 1) = 0
        Next
        Mschart.ChartData = dd
    End Sub

    Private Sub cmbstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstyle.SelectedIndexChanged
        Try
            ' Index 0, 1 and 2 map to bar, line and area; Load's SelectedIndex = 0 also fires this
            ' handler.
            Select Case cmbstyle.SelectedIndex
                Case 0
                    Mschart.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
                Case 1
                    Mschart.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
                Case 2
                    Mschart.chartType = MSChart20Lib.VtChChartType.VtChChartType2dArea
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstart.Click
        DTmain.Clear()
        If Opentype = "in" Then
            If Rmonth.Checked Then
                ' Month mode ignores the date pickers and loads every row of this type; rows are
                ' split by the "months" field later.
                DTmain = mdb.RunSelect("select * from inoutcharge where types='收入'", "dttmp")
            Else
                ' Date bounds are compared as text, with single quotes doubled inside the SQL
                ' literals.
                DTmain = mdb.RunSelect("select * from inout_log where dates >='" & Replace(dtfrom.Text, "'", "''") & "' and dates<='" & Replace(dtto.Text, "'", "''") & "' and logtype='收入'", "dttmp")

            End If
        ElseIf Opentype = "out" Then
            If Rmonth.Checked Then
                DTmain = mdb.RunSelect("select * from inoutcharge where types='支出'", "dttmp")
            Else
                DTmain = mdb.RunSelect("select * from inout_log where dates >='" & Replace(dtfrom.Text, "'", "''") & "' and dates<='" & Replace(dtto.Text, "'", "''") & "' and logtype='支出'", "dttmp")
            End If
        End If
        DVmain = New DataView(DTmain)
        ' Stepping through -1 makes the following assignment of 0 a real change, so the chart
        ' handler runs and redraws with the new data even when index 0 was already selected.
        If cmbitem.SelectedIndex = 0 Then cmbitem.SelectedIndex = -1
        cmbitem.SelectedIndex = 0
    End Sub

    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        If DVmain Is Nothing Then Exit Sub
        Try
            If Rmonth.Checked Then
                lblcaption.Text = Today.Year & " 年所有月份 " & cmbitem.SelectedItem & " " & cmbstyle.SelectedItem
                ' Twelve rows, one per month: a label and a summed amount.
                Dim dd(11, 1)
                If cmbitem.SelectedItem = "全部项目" Then
                    For i As Short = 0 To 11 Step 1
                        ' Val of the year followed by "01" gives year*100+1, so i runs over yyyyMM
                        ' values from January (i = 0) to December (i = 11).
                        Me.DVmain.RowFilter = "months=" & Val(Today.Year & "01") + i
                        Dim sum As Decimal = 0
                        If Me.DVmain.Count > 0 Then
                            For Each drtmp As DataRowView In DVmain
                                sum += drtmp("moneys")
                            Next
                        End If
                        dd(i, 0) = i + 1 & " 月份"
                        dd(i, 1) = sum
                    Next
                Else
                    For i As Short = 0 To 11 Step 1
                        ' The item column is "items" in the month source but "itemname" in the
                        ' date source, because the two queries read different tables.
                        Me.DVmain.RowFilter = "months=" & Val(Today.Year & "01") + i & " and items='" & cmbitem.SelectedItem & "'"
                        Dim sum As Decimal = 0
                        If Me.DVmain.Count > 0 Then
                            For Each drtmp As DataRowView In DVmain
                                sum += drtmp("moneys")
                            Next
                        End If
                        dd(i, 0) = i + 1 & " 月份"
                        dd(i, 1) = sum
                    Next
                End If


                Mschart.ChartData = dd
            Else
                lblcaption.Text = dtfrom.Text & " 到 " & dtto.Text & " " & cmbitem.SelectedItem & " " & cmbstyle.SelectedItem
                ' The loop runs from 0 to days, so 4-1 to 4-10 gives days 9 and 10 daily points.
                Dim days As Short = DateDiff(DateInterval.Day, CDate(dtfrom.Text), dtto.Value)
                ' Capping days at 50 limits the chart to at most 51 daily points.
                If days > 50 Then
                    MsgBox("您选择的日期跨度太大，系统将自动设定为默认值！", MsgBoxStyle.Information)
                    days = 50
                End If
                Dim dd(days, 1)
                If cmbitem.SelectedItem = "全部项目" Then

                    For i As Short = 0 To days Step 1
                        ' Matches each day as a yyyy-MM-dd string, so stored dates must use
                        ' exactly that text form to be counted.
                        Me.DVmain.RowFilter = "dates='" & Format(dtfrom.Value.AddDays(i), "yyyy-MM-dd") & "'"
                        Dim sum As Decimal = 0
                        If Me.DVmain.Count > 0 Then
                            For Each drtmp As DataRowView In DVmain
                                sum += drtmp("moneys")
                            Next
                        End If
                        ' Axis labels use the short M/d form, while filtering uses the full date.
                        dd(i, 0) = Format(dtfrom.Value.AddDays(i), "M/d")
                        dd(i, 1) = sum
                    Next

                Else

                    For i As Short = 0 To days Step 1
                        Me.DVmain.RowFilter = "dates='" & Format(dtfrom.Value.AddDays(i), "yyyy-MM-dd") & "' and itemname='" & cmbitem.SelectedItem & "'"
                        Dim sum As Decimal = 0
                        If Me.DVmain.Count > 0 Then
                            For Each drtmp As DataRowView In DVmain
                                sum += drtmp("moneys")
                            Next
                        End If
                        dd(i, 0) = Format(dtfrom.Value.AddDays(i), "M/d")
                        dd(i, 1) = sum
                    Next
                End If
                Mschart.ChartData = dd
            End If
        Catch ex As Exception
            ' Any error leaves the previous chart data in place after the message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Rmonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rmonth.CheckedChanged
        If Rmonth.Checked Then
            ' Each handler only acts for its own checked button, so switching between the two
            ' radios enables or disables the date group once.
            gb2.Enabled = False
        End If
    End Sub

    Private Sub Rdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdate.CheckedChanged
        If Rdate.Checked Then
            gb2.Enabled = True
        End If
    End Sub


End Class
