' Loads one month's income and expense data and the overall asset figures from the database, and
' writes the figures into the main window's labels. Getin and GetOut each reload three tables: the
' item names of one type, the detail rows of a chosen plan, and the month's recorded charges. Each
' then wraps the plan and charge tables in DataViews kept in form fields. GetAndShowTotal reads
' the cashcharge, bankinfo, fundinfo and lend tables, sums them into cash, bank, fund and net
' total figures, and formats those into labels. The child-window fields hold one reference per
' window kind.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents TimRegiste As System.Windows.Forms.Timer
    Friend WithEvents Mregiste As System.Windows.Forms.MenuItem
    Friend WithEvents Mpceggs As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents NoteBook As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMove As System.Windows.Forms.MenuItem
    Friend WithEvents MenuChange As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBankOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBankIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuLend As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExcel As System.Windows.Forms.MenuItem
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents outplan5 As System.Windows.Forms.Label
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuInportOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInAN As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOutAN As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInOutAN As System.Windows.Forms.MenuItem
    Friend WithEvents Menuexplan As System.Windows.Forms.MenuItem
    Friend WithEvents Menuback As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPubPlan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents fund As System.Windows.Forms.Label
    Friend WithEvents bank As System.Windows.Forms.Label
    Friend WithEvents cash As System.Windows.Forms.Label
    Friend WithEvents Menuupdate As System.Windows.Forms.MenuItem
    Friend WithEvents total As System.Windows.Forms.Label
    Friend WithEvents MenuFundIn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAutoStart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents outname1 As System.Windows.Forms.Label
    Friend WithEvents outname2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents outname3 As System.Windows.Forms.Label
    Friend WithEvents outname4 As System.Windows.Forms.Label
    Friend WithEvents outname5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents outmonth As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents outstatus As System.Windows.Forms.Label
    Friend WithEvents outname6 As System.Windows.Forms.Label
    Friend WithEvents outname7 As System.Windows.Forms.Label
    Friend WithEvents outplan1 As System.Windows.Forms.Label
    Friend WithEvents outplan2 As System.Windows.Forms.Label
    Friend WithEvents outplan3 As System.Windows.Forms.Label
    Friend WithEvents outplan4 As System.Windows.Forms.Label
    Friend WithEvents outplan6 As System.Windows.Forms.Label
    Friend WithEvents outplan7 As System.Windows.Forms.Label
    Friend WithEvents outreal1 As System.Windows.Forms.Label
    Friend WithEvents outreal2 As System.Windows.Forms.Label
    Friend WithEvents outreal3 As System.Windows.Forms.Label
    Friend WithEvents outreal4 As System.Windows.Forms.Label
    Friend WithEvents outreal5 As System.Windows.Forms.Label
    Friend WithEvents outreal6 As System.Windows.Forms.Label
    Friend WithEvents outreal7 As System.Windows.Forms.Label
    Friend WithEvents inname7 As System.Windows.Forms.Label
    Friend WithEvents inname6 As System.Windows.Forms.Label
    Friend WithEvents instatus As System.Windows.Forms.Label
    Friend WithEvents inmonth As System.Windows.Forms.ComboBox
    Friend WithEvents inname5 As System.Windows.Forms.Label
    Friend WithEvents inname4 As System.Windows.Forms.Label
    Friend WithEvents inname3 As System.Windows.Forms.Label
    Friend WithEvents inname2 As System.Windows.Forms.Label
    Friend WithEvents inname1 As System.Windows.Forms.Label
    Friend WithEvents inreal7 As System.Windows.Forms.Label
    Friend WithEvents inreal6 As System.Windows.Forms.Label
    Friend WithEvents inreal5 As System.Windows.Forms.Label
    Friend WithEvents inreal4 As System.Windows.Forms.Label
    Friend WithEvents inreal3 As System.Windows.Forms.Label
    Friend WithEvents inreal2 As System.Windows.Forms.Label
    Friend WithEvents inreal1 As System.Windows.Forms.Label
    Friend WithEvents inplan7 As System.Windows.Forms.Label
    Friend WithEvents inplan6 As System.Windows.Forms.Label
    Friend WithEvents Tim1 As System.Windows.Forms.Timer
    Friend WithEvents inplan5 As System.Windows.Forms.Label
    Friend WithEvents MenuBankInfo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFundOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents inplan4 As System.Windows.Forms.Label
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuReset As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents inplan3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuInPlan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents inplan2 As System.Windows.Forms.Label
    Friend WithEvents MenuSysLog As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInOutItem As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkGet As System.Windows.Forms.LinkLabel
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAddOut As System.Windows.Forms.MenuItem
    Friend WithEvents Menuuser As System.Windows.Forms.MenuItem
    Friend WithEvents stamain As System.Windows.Forms.StatusBar
    Friend WithEvents inplan1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOutPlan As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuAddIn As System.Windows.Forms.MenuItem
    Friend WithEvents MM As System.Windows.Forms.MainMenu
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuFund As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Shared, so a single Form reference exists for the whole program rather than one per MainForm
    ''' instance.
    ''' </summary>
    Public Shared _main As Form

    ''' <summary>
    ''' Each child window has its own field, so a MainForm holds at most one reference per window
    ''' kind. The paired declarations keep the income and expense variants apart.
    ''' </summary>
    Dim _user As FrmUsers
    Dim _inoutitem As FrmInOutItems
    Dim _syslog As FrmSyslog
    Dim _bankinfo As FrmBankInfo
    Dim _inplan, _outplan As FrmInOutPlan
    Dim _inlog, _outlog As FrmInOutLog
    Dim _bankin, _bankout As FrmBankInOut
    Dim _bankchange As FrmBankChange
    Dim _fundinfo As FrmFundInfo
    Dim _fundin, _fundout As FrmFundInOut
    Dim _Incount, _outcount As FrmInOutCount
    Dim _inany, _outany As FrmInOut_Any
    Dim _planpub As FrmPubPlan
    Dim _lendm As FrmLend
    Dim _dbmove As FrmDBMove
    ''' <summary>
    ''' Getin and GetOut rebuild these views. A view keeps pointing at the table it was built on,
    ''' not at whatever table the field holds later.
    ''' </summary>
    Dim DVinname, DVinplan, DVinreal As DataView
    Dim DVoutname, DVoutplan, DVoutreal As DataView
    ''' <summary>
    ''' Shared flag, so it holds one value for the whole program rather than one per form.
    ''' </summary>
    Public Shared ISchange As Boolean
    Dim Stext As Frm_NoteBook
    Private components As System.ComponentModel.IContainer
#Region "自定义方法集"

    ''' <summary>
    ''' 获取指月份的收入存放数据。
    ''' </summary>
    ''' <param name="_month">月份，格式为YYYY年MM月，以便与DateTimePicker控件结果一致</param>
    ''' <param name="_planNO">计划编号。</param>
    ''' <remarks>_month需要在调用前处理，确保字符串长度。</remarks>
    Friend Sub Getin(ByVal _month As String, ByVal _planNO As String)
        ' The existing tables are emptied before being replaced, so they must already exist when
        ' this runs. Emptying also matters for DVinplan: when no plan number is given below, it
        ' still wraps the old plan table and so ends up showing no rows.
        Me.DTinname.Clear()
        Me.DTinplan.Clear()
        Me.DTinreal.Clear()
        ' RunSelect's result replaces the field, and rows are limited to items whose belongtype is
        ' the income type.
        DTinname = mdb.RunSelect("select * From inout_item where belongtype='收入'", "dttmp")
        If _planNO <> "" Then
            ' Single quotes in the plan number are doubled, so a number such as A'1 stays inside
            ' the SQL string literal as A''1.
            DTinplan = mdb.RunSelect("select * from plandetails where bh='" & _planNO.Replace("'", "''") & "'", "dttmp")
            DVinplan = New DataView(DTinplan)
        End If
        ' The character at index 4 is dropped and the rest is appended unquoted, so "2024-03"
        ' becomes months=202403. The argument needs at least five characters or Substring throws,
        ' and the remaining characters must form a value the query accepts.
        DTinreal = mdb.RunSelect("select * From inoutcharge where months=" & _month.Substring(0, 4) & _month.Substring(5) & _
            " and types='收入'", "dttmp")
        ' A new view is built on every call so that it wraps the freshly loaded charge table
        ' rather than the cleared one.
        DVinreal = New DataView(DTinreal)
    End Sub

    ''' <summary>
    ''' Follows Getin step for step for the expense type, filling the DTout tables and the DVout
    ''' views. The same rules on the month string and on the tables already existing apply.
    ''' </summary>
    Friend Sub GetOut(ByVal _month As String, ByVal _planNO As String)
        Me.DToutname.Clear()
        Me.DToutplan.Clear()
        Me.DToutreal.Clear()
        DToutname = mdb.RunSelect("select * from inout_item where belongtype='支出'", "dttmp")
        If _planNO <> "" Then
            ' Uses the same quote doubling as Getin. With an empty plan number, DVoutplan keeps
            ' wrapping the cleared old table.
            DToutplan = mdb.RunSelect("select * from plandetails where bh='" & _planNO.Replace("'", "''") & "'", "dttmp")
            DVoutplan = New DataView(DToutplan)
        End If
        ' Uses the same month conversion as Getin, so "2024-03" queries months=202403 for expense
        ' rows.
        DToutreal = mdb.RunSelect("select * from inoutcharge where months=" & _month.Substring(0, 4) & _month.Substring(5) & _
            " and types='支出'", "dttmp")
        DVoutreal = New DataView(DToutreal)
    End Sub

    ''' <summary>
    ''' 获取统计的全部资财数据，并呈现。
    ''' </summary>
    Friend Sub GetAndShowTotal()
        ' All four tables are cleared and reloaded on every call, so the labels reflect the
        ' database at call time rather than any earlier totals.
        Me.DTcash.Clear()
        Me.DTbank.Clear()
        Me.DTfund.Clear()
        Me.DTlend.Clear()
        DTcash = mdb.RunSelect("select * from cashcharge", "dttmp")
        DTbank = mdb.RunSelect("select * from bankinfo", "dttmp")
        DTfund = mdb.RunSelect("select * From fundinfo", "dttmp")
        DTlend = mdb.RunSelect("select * From lend", "dttmp")
        Dim bankall, cashall As Decimal
        '------------------------------------------------------------------------------
        If DTcash.Rows.Count > 0 Then
            ' Only the first cash row is read, so any further rows in cashcharge do not affect the
            ' figures.
            cashall = CDec(Me.DTcash.Rows(0)("moneys"))
        Else
            cashall = 0
        End If
        Dim drbank As DataRow
        Dim fundall, lendall As Decimal
        Dim drfund As DataRow
        Dim drlend As DataRow

        If DTbank.Rows.Count > 0 Then
            For Each drbank In Me.DTbank.Rows
                ' Column values are Objects, so this addition depends on late-bound conversion to
                ' Decimal. bankall starts at 0 because Decimal locals default to zero.
                bankall += drbank("charge")
            Next
        Else
            bankall = 0
        End If
        '-------------------------------------------------------------------------------
        '计算基金的总金额。
        If DTfund.Rows.Count > 0 Then
            For Each drfund In DTfund.Rows
                ' Each row contributes dwjz multiplied by fe, summed over all rows; a row with 1.5
                ' and 2000 adds 3000.
                fundall += drfund("dwjz") * drfund("fe")
            Next
        Else
            fundall = 0
        End If
        '-------------------------------------------------------------------------------
        '计算借贷值。
        If DTlend.Rows.Count > 0 Then
            For Each drlend In DTlend.Rows
                ' Rows whose signname is neither 借进 nor 借出 leave lendall unchanged, and an empty
                ' table leaves it at its default of 0.
                If drlend("signname") = "借进" Then
                    ' A 借进 row adds moneys minus paiedmoneys, so moneys 1000 with paiedmoneys 400
                    ' adds 600.
                    lendall = lendall + drlend("moneys") - drlend("paiedmoneys")
                ElseIf drlend("signname") = "借出" Then
                    ' A 借出 row subtracts moneys minus paiedmoneys, so 500 with 200 subtracts 300.
                    ' Together with the example above, lendall ends at 300.
                    lendall = lendall - drlend("moneys") + drlend("paiedmoneys")
                End If
            Next
        End If
        '-------------------------------------------------------------------------------
        '以上计算过程全部改变资产信息的值，需要将这些值再呈现出来.
        cash.Text = Format(cashall, "0.#")
        ' The "0.#" format keeps at most one decimal place and drops a trailing zero, so 1234.56
        ' shows as 1234.6 and 1200 shows as 1200.
        bank.Text = Format(bankall, "0.#")
        fund.Text = Format(fundall, "0.#")
        ' The net total subtracts lendall: with cash 100, bank 1000, fund 3000 and lendall 300, it
        ' shows 3800. A negative lendall, when 借出 outweighs 借进, raises the total instead.
        total.Text = Format(cashall + bankall + fundall - lendall, "0.#")
    End Sub
#End Region

End Class
