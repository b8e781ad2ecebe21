' Keeps one shared main window and fills its first summary row of income and expense figures.
' ShowIn and ShowOut each clear their labels first. They then walk the item-name table and look up
' each item's planned and actual amount through row-filtered views. They fill up to seven label
' triples and total every item into a coloured status line. The label arrays must hold Label
' objects before any of these methods run, since each one touches all seven slots.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Designer components are released only on an explicit dispose; when disposing is False, only
    ''' the base class cleans up.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


    '主窗体单实例
    Public Shared ReadOnly Property Instanse() As Form
        Get
            ' A disposed form cannot be shown again, so a closed window is replaced by a fresh
            ' MainForm instead of being returned.
            If _main Is Nothing OrElse _main.IsDisposed = True Then
                _main = New MainForm
            End If
            Return _main
        End Get
    End Property

    Dim RunPath As String = "software\\microsoft\\windows\\currentversion\\run"

    ''' <summary>
    ''' Each name in a Dim list with As New gets its own new DataTable, so all these tables start
    ''' empty rather than Nothing.
    ''' </summary>
    Dim DTinname, DTinplan, DTinreal As New DataTable
    Dim DToutname, DToutplan, DToutreal As New DataTable
    Dim DTcash, DTbank, DTfund, DTlend As New DataTable
    Dim mdb As New DB_Access

    '以后主页面三个相关的刷新
#Region "第一排的数据控件刷新"
    '对象的初始化并赋值给Dynamic类型--全局的数组，且是控件数组，必须初始化数组
    Dim Inname(6), Inplan(6), Inreal(6) As Label
    ''' <summary>
    ''' Bound 6 gives seven slots, 0 to 6, matching the i &lt; 7 guard in ShowIn and ShowOut and the
    ''' 0 to 6 loops in the clean methods; slots stay Nothing until Labels are assigned.
    ''' </summary>
    Dim Outname(6), Outplan(6), Outreal(6) As Label

    Friend Sub ShowIn()
        '清除 收入相关的控件
        Me.CleanInShow()

        Dim AllInCount, SumInCount As Decimal
        Dim i As Short
        If Me.DTinname.Rows.Count > 0 Then
            i = 0
            '这些筛选 不用再连接数据库 直接用dataview筛选数据
            For Each dr As DataRow In Me.DTinname.Rows
                ' Only the first seven items get labels, but later items still feed the totals
                ' below: with nine income items, seven rows are shown while the status sums all
                ' nine.
                If i < 7 Then
                    Me.Inname(i).Text = dr("names") & ":"
                    If Not DVinplan Is Nothing Then
                        ' Plan rows are matched by item code, and only the first match,
                        ' DVinplan(0), is used.
                        Me.DVinplan.RowFilter = "itembh='" & dr("bh") & "'"
                        If Me.DVinplan.Count > 0 Then
                            Me.Inplan(i).Text = Me.DVinplan(0)("planmoney")
                        Else
                            Me.Inplan(i).Text = 0
                        End If
                    Else
                        Me.Inplan(i).Text = 0
                    End If

                    If Not DVinreal Is Nothing Then
                        ' Actual rows are matched by item name; doubling single quotes keeps a
                        ' name containing an apostrophe from ending the filter literal early.
                        Me.DVinreal.RowFilter = "items='" & Replace(dr("names"), "'", "''") & "'"
                        If Me.DVinreal.Count > 0 Then
                            Me.Inreal(i).Text = Me.DVinreal(0)("moneys")
                        Else
                            Me.Inreal(i).Text = 0
                        End If
                    Else
                        Me.Inreal(i).Text = 0
                    End If
                    i = i + 1

                End If
                ' The filter is set again here because this part runs for every row, including
                ' those past the seventh; after the loop each view stays filtered to the last
                ' item.
                If Not DVinplan Is Nothing Then
                    Me.DVinplan.RowFilter = "itembh='" & dr("bh") & "'"
                    If Me.DVinplan.Count > 0 Then
                        AllInCount = AllInCount + Me.DVinplan(0)("planmoney")
                    End If
                End If
                If Not DVinreal Is Nothing Then
                    Me.DVinreal.RowFilter = "items='" & Replace(dr("names"), "'", "''") & "'"
                    If Me.DVinreal.Count > 0 Then
                        SumInCount = SumInCount + Me.DVinreal(0)("moneys")
                    End If
                End If
            Next


            '以下显示 状态信息
            Dim InStatusCount As Decimal
            ' For example, a plan of 5000 and an actual 4200 give 800, shown in red as 800 less
            ' income.
            InStatusCount = AllInCount - SumInCount
            ' A difference of exactly zero also lands in the green branch and is shown as 0 extra
            ' income.
            If InStatusCount > 0 Then
                '少收入
                Me.instatus.BackColor = Color.Red
                Me.instatus.Text = "该月总收入：" & SumInCount & "元， 少收入：" & InStatusCount & " 元"
            Else
                '多收入
                Me.instatus.BackColor = Color.FromArgb(0, 192, 0)
                Me.instatus.Text = "该月总收入：" & SumInCount & " 元, 多收入：" & (-InStatusCount) & " 元"
            End If

        End If

    End Sub
    '支出
    Friend Sub ShowOut()
        '清除 支出相关的控件
        Me.CleanOutShow()

        Dim AllOutCount, SumOutCount As Decimal
        Dim i As Short
        If Me.DToutname.Rows.Count > 0 Then
            i = 0
            '这些筛选 不用再连接数据库 直接用dataview筛选数据
            For Each dr As DataRow In Me.DToutname.Rows
                If i < 7 Then
                    Me.Outname(i).Text = dr("names") & ":"
                    If Not DVoutplan Is Nothing Then
                        Me.DVoutplan.RowFilter = "itembh='" & dr("bh") & "'"
                        If Me.DVoutplan.Count > 0 Then
                            Me.Outplan(i).Text = Me.DVoutplan(0)("planmoney")
                        Else
                            Me.Outplan(i).Text = 0
                        End If
                    Else
                        Me.Outplan(i).Text = 0
                    End If

                    If Not DVoutreal Is Nothing Then
                        Me.DVoutreal.RowFilter = "items='" & Replace(dr("names"), "'", "''") & "'"
                        If Me.DVoutreal.Count > 0 Then
                            Me.Outreal(i).Text = Me.DVoutreal(0)("moneys")
                        Else
                            Me.Outreal(i).Text = 0
                        End If
                    Else
                        Me.Outreal(i).Text = 0
                    End If
                    i = i + 1

                End If
                If Not DVoutplan Is Nothing Then
                    Me.DVoutplan.RowFilter = "itembh='" & dr("bh") & "'"
                    If Me.DVoutplan.Count > 0 Then
                        AllOutCount = AllOutCount + Me.DVoutplan(0)("planmoney")
                    End If
                End If
                If Not DVoutreal Is Nothing Then
                    Me.DVoutreal.RowFilter = "items='" & Replace(dr("names"), "'", "''") & "'"
                    If Me.DVoutreal.Count > 0 Then
                        SumOutCount = SumOutCount + Me.DVoutreal(0)("moneys")
                    End If
                End If
            Next

            '以下显示 状态信息
            Dim OutStatusCount As Decimal
            OutStatusCount = AllOutCount - SumOutCount
            ' Unlike income, an exact match gets its own message. Plan 3000 and actual 3000 give 0
            ' and the green on-budget text, while actual 3500 gives -500, shown in red as 500
            ' over.
            If OutStatusCount >= 0 Then
                '少支出
                Me.outstatus.BackColor = Color.FromArgb(0, 192, 0)
                If OutStatusCount > 0 Then
                    '少支出
                    Me.outstatus.Text = "该月总支出：" & SumOutCount & " 元， 少支出：" & OutStatusCount & " 元"
                Else
                    '刚好
                    Me.outstatus.Text = "预算刚好合适，继续保持！"
                End If
            Else
                '多支出
                Me.outstatus.BackColor = Color.Red
                Me.outstatus.Text = "该月总支出：" & SumOutCount & " 元, 多支出：" & -OutStatusCount & " 元"
            End If
        End If

    End Sub
    Friend Sub CleanInShow()
        Dim i As Short = 0
        ' Do...Loop While runs the body before testing, so indices 0 through 6 are cleared, and
        ' any slot still Nothing throws here.
        Do
            Inname(i).Text = "" '清除标签
            Inplan(i).Text = ""
            Inreal(i).Text = ""
            i = i + 1
        Loop While i <= 6
        ' Only the text is cleared, so when there are no items the status keeps the colour from
        ' the previous run.
        instatus.Text = ""

    End Sub
    Friend Sub CleanOutShow()
        Dim i As Short = 0
        Do
            Outname(i).Text = "" '清除标签
            Outplan(i).Text = ""
            Outreal(i).Text = ""
            i = i + 1
        Loop While i <= 6
        outstatus.Text = ""
    End Sub

    Friend Sub CleanTotal()
        ' Assigning the number 0 to Text relies on implicit conversion to the string "0"; these
        ' balance labels are reset to zero rather than blanked like the item labels.
        total.Text = 0
        cash.Text = 0
        bank.Text = 0
        fund.Text = 0
    End Sub
#End Region

    Dim Iimage As Integer = 1
    Dim Itime As Integer = 1

    ''' <summary>
    ''' Starts False; because it is Public, code outside this class can read or set it.
    ''' </summary>
    Public CanClose As Boolean = False
End Class
