''' <summary>
''' Drives the money windows opened from the main window's menus (bank deposits and withdrawals,
''' transfers, fund trades and loans). Each refusal is checked by the message box text that
''' MsgBoxes.Answer collects, and each booking by balances read straight from the database. xUnit
''' builds a new instance for every test, so each test starts from the constructor's database: cash
''' at 100, account 001 at 1000 and account 002 at 0. Deleting an entry is checked to put the
''' balances back exactly. Ui.Pump lets the main window's timer redraw its totals before they are
''' compared.
''' </summary>
Public Class LedgerTests
    Private ReadOnly main As MainForm

    Public Sub New()
        Fresh.Begin()
        ' These are the starting sums that every assertion counts from, giving the main window a
        ' total of 100+1000+0=1100 before any booking.
        Fresh.Db.RunInsertOrDelete("update cashcharge set moneys=100")
        Fresh.Db.RunInsertOrDelete("insert into bankinfo values('工行','001','ann',1000,'',''),('农行','002','ann',0,'','')")
        main = Fresh.MainWindow()
    End Sub

    ''' <summary>
    ''' Reads the single cashcharge row from the database, so the assertions see what a window
    ''' stored rather than what it shows.
    ''' </summary>
    Private Shared Function Cash() As Decimal
        Return Fresh.Rows("select * from cashcharge")(0)("moneys")
    End Function

    ''' <summary>
    ''' The account number is pasted into the SQL as it stands, so it must not contain a quote.
    ''' </summary>
    Private Shared Function Bank(ByVal account As String) As Decimal
        Return Fresh.Rows("select * from bankinfo where account='" & account & "'")(0)("charge")
    End Function

    <Fact> Public Sub DepositNeedsCashAndDeleteReversesIt()
        main.MenuBankIn.PerformClick()
        Dim f As FrmBankInOut = Fresh.Opened(Of FrmBankInOut)(main)
        Assert.Equal({"请先选择一个银行帐户！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.cmbbank.SelectedIndex = 0
        Assert.Equal({"请输入要操作的金额！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "500"
        ' 500 exceeds the cash of 100, so the deposit is refused before anything is stored.
        Assert.Equal({"您的现金余额小于存款金额，该操作无法完成！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "80"
        ' 80 moves from cash to account 001 (100−80=20, 1000+80=1080), and the window disposes
        ' itself on success.
        f.cmdok.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal({20D, 1080D}, {Cash(), Bank("001")})
        ' The main window redraws its totals on a timer, so they are read after 1.5 s: bank
        ' 1080+0=1080 over both accounts, total 20+1080=1100.
        Ui.Pump(1500)
        Assert.Equal({"20", "1080", "1100"}, {main.cash.Text, main.bank.Text, main.total.Text})
        main.MenuBankIn.PerformClick()
        f = Fresh.Opened(Of FrmBankInOut)(main)
        Ui.Pick(f.lvw1, 0)
        ' Del typed in the memo box is left to the box and deletes no entry.
        f.txtmemo.Focus()
        ' The Del key goes in as a key-down message through PreProcessMessage, rather than through
        ' a direct call to a handler.
        f.txtmemo.PreProcessMessage(Message.Create(f.txtmemo.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero))
        Assert.Equal({20D, 1080D}, {Cash(), Bank("001")})
        ' Deleting the deposit puts both sums back: cash 20+80=100 and the account 1080−80=1000.
        f.MenuDEL.PerformClick()
        Assert.Equal({100D, 1000D}, {Cash(), Bank("001")})
    End Sub

    <Fact> Public Sub WithdrawalNeedsTheAccountsBalance()
        main.MenuBankOut.PerformClick()
        Dim f As FrmBankInOut = Fresh.Opened(Of FrmBankInOut)(main)
        f.cmbbank.SelectedIndex = 0
        f.txtmoney.Text = "2000"
        ' 2000 exceeds account 001's 1000, so the withdrawal is refused.
        Assert.Equal({"该帐户的余额小于取款金额，该操作无法完成！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "-2000"
        ' A negative amount is refused with the same message as a missing one.
        Assert.Equal({"请输入要操作的金额！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "300"
        ' 300 leaves the account for cash: 1000−300=700 and 100+300=400.
        f.cmdok.PerformClick()
        Assert.Equal({400D, 700D}, {Cash(), Bank("001")})
        main.MenuBankOut.PerformClick()
        f = Fresh.Opened(Of FrmBankInOut)(main)
        Ui.Pick(f.lvw1, 0)
        ' Deleting the withdrawal reverses both sides, back to 100 and 1000.
        f.MenuDEL.PerformClick()
        Assert.Equal({100D, 1000D}, {Cash(), Bank("001")})
    End Sub

    <Fact> Public Sub TransferMovesBetweenTwoAccounts()
        main.MenuChange.PerformClick()
        Dim f As FrmBankChange = Fresh.Opened(Of FrmBankChange)(main)
        f.cmbbank.SelectedIndex = 0
        Assert.Equal({"请选择一个转入帐号！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        ' Index 0 in both lists is the same account, 001, which the window refuses.
        f.cmbbank2.SelectedIndex = 0
        Assert.Equal({"转出帐号和转入帐号不能相同，请重新选择！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.cmbbank2.SelectedIndex = 1
        Assert.Equal({"请输入转帐金额！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "250"
        ' Answering No to the confirmation books nothing, so the list stays empty.
        MsgBoxes.Answer(Sub() f.cmdok.PerformClick(), MsgBoxResult.No)
        Assert.Equal(0, f.lvw1.Items.Count)
        ' Answering Yes moves 250 from 001 to 002: 1000−250=750 and 0+250=250.
        MsgBoxes.Answer(Sub() f.cmdok.PerformClick(), MsgBoxResult.Yes)
        Assert.Equal({750D, 250D}, {Bank("001"), Bank("002")})
        Ui.Pick(f.lvw1, 0)
        f.MenuDEL.PerformClick()
        Assert.Equal({1000D, 0D}, {Bank("001"), Bank("002")})
    End Sub

    <Fact> Public Sub TradesMoveSharesAndTheAccountInTheMemo()
        ' The test uses one fund, F1, priced at 1.5 with 0 shares held.
        Fresh.Db.RunInsertOrDelete("insert into fundinfo values('F1','基金',1.5,0,'2026-01-01','')")
        main.MenuFundIn.PerformClick()
        Dim f As FrmFundInOut = Fresh.Opened(Of FrmFundInOut)(main)
        Assert.Equal({"请先选择证券名称！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.cmbitem.SelectedIndex = 0
        f.txtmoney.Text = "1.5"
        f.txtfe.Text = "100"
        Assert.Equal({"请先输入交易的总金额！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txttotal.Text = "150"
        f.Rbank.Checked = True
        Assert.Equal({"请先选择交易所用的银行帐户！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.cmbbank.SelectedIndex = 1
        ' The first buy is 100 shares for 150, paid from account 002 (cmbbank index 1):
        ' 0−150=−150, with 100 shares held.
        f.cmdok.PerformClick()
        f.Rcash.Checked = True
        ' The same fields again, paid in cash this time: 100−150=−50, with 200 shares held.
        f.cmdok.PerformClick()
        Assert.Equal({-50D, 1000D, -150D, 200D}, {Cash(), Bank("001"), Bank("002"), CDec(Fresh.Rows("select * from fundinfo")(0)("fe"))})
        Ui.Pump(1500)
        ' Fund value is shares times price: 200×1.5=300.
        Assert.Equal("300", main.fund.Text)
        Ui.Pick(f.lvw1, 0)
        ' Row 0 is the buy paid from account 002. Deleting it returns 150 to that account
        ' (−150+150=0) and takes off 100 shares, while the cash stays at −50.
        MsgBoxes.Answer(Sub() f.MenuDEL.PerformClick(), MsgBoxResult.Yes)
        Assert.Equal({-50D, 0D, 100D}, {Cash(), Bank("002"), CDec(Fresh.Rows("select * from fundinfo")(0)("fe"))})
        main.MenuFundOut.PerformClick()
        Dim sell As FrmFundInOut = Fresh.Opened(Of FrmFundInOut)(main)
        sell.cmbitem.SelectedIndex = 0
        sell.Rcash.Checked = True
        sell.txtfe.Text = "40"
        sell.txttotal.Text = "70"
        ' A cash sale of 40 shares for 70: cash −50+70=20, shares 100−40=60.
        sell.cmdok.PerformClick()
        Assert.Equal({20D, 60D}, {Cash(), CDec(Fresh.Rows("select * from fundinfo")(0)("fe"))})
        ' Two sales alike, at the buy's own price and total: deleting one leaves the other and the buy.
        sell.txtmoney.Text = "1.5"
        sell.txtfe.Text = "10"
        sell.txttotal.Text = "150"
        sell.cmdok.PerformClick()
        ' Two identical sales of 10 shares for 150 each: cash 20+300=320 and shares 60−20=40.
        sell.cmdok.PerformClick()
        Ui.Pick(sell.lvw1, 1)
        ' Deleting one of them takes back only that sale: cash 320−150=170 and shares 40+10=50.
        MsgBoxes.Answer(Sub() sell.MenuDEL.PerformClick(), MsgBoxResult.Yes)
        ' Ordered by kind and then total, the log keeps the cash buy and both remaining sales.
        Assert.Equal({"买入 150", "卖出 70", "卖出 150"}, Fresh.Rows("select * from fundlog order by czlx, zje").Cast(Of DataRow).Select(Function(r) r("czlx") & " " & r("zje")))
        Assert.Equal({170D, 50D}, {Cash(), CDec(Fresh.Rows("select * from fundinfo")(0)("fe"))})
    End Sub

    ''' <summary>
    ''' Clicks the toolbar button whose text is the given kind, which opens the modal details
    ''' window; Within fills txtoutman and the amount there and presses OK.
    ''' </summary>
    Private Shared Sub Lend(ByVal f As FrmLend, ByVal button As String, ByVal money As String)
        Within(Of FrmLendDetails).Run(
            Sub() Ui.Raise(f.tb1, "OnButtonClick", New ToolBarButtonClickEventArgs(f.tb1.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.Text = button))),
            Sub(d)
                d.txtoutman.Text = "老王"
                d.txtmoney.Text = money
                d.cmdok.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Selects the loan row first so the payment is recorded on that row, as the paiedmoneys
    ''' assertions show, then enters only the paid amount.
    ''' </summary>
    Private Shared Sub Repay(ByVal f As FrmLend, ByVal index As Integer, ByVal money As String)
        Ui.Pick(f.lvw1, index)
        Within(Of FrmLendDetails).Run(Sub() f.PayLend.PerformClick(),
            Sub(d)
                d.txtpaiedmoney.Text = money
                d.cmdok.PerformClick()
            End Sub)
    End Sub

    <Fact> Public Sub LoansAreLentRepaidSettledAndDeleted()
        main.MenuLend.PerformClick()
        Dim f As FrmLend = Fresh.Opened(Of FrmLend)(main)
        ' Both refusals are checked inside the details window; Within then closes it, and nothing
        ' is stored, as the cash of 4100 below shows.
        Within(Of FrmLendDetails).Run(Sub() f.LendIn.PerformClick(),
            Sub(d)
                Assert.Equal({"经手人不能为空！"}, MsgBoxes.Answer(Sub() d.cmdok.PerformClick()))
                d.txtoutman.Text = "老王"
                Assert.Equal({"金额项不能为零！"}, MsgBoxes.Answer(Sub() d.cmdok.PerformClick()))
            End Sub)
        Lend(f, "借进", "5000")
        Lend(f, "借出", "1000")
        ' Borrowing 5000 adds to cash and lending 1000 takes from it: 100+5000−1000=4100.
        Assert.Equal(4100D, Cash())
        Assert.Equal({"借进", "借出"}, {f.lvw1.Items(0).SubItems(1).Text, f.lvw1.Items(1).SubItems(1).Text})
        Repay(f, 0, "2000")
        Repay(f, 1, "400")
        ' Paying back 2000 of the borrowing and receiving 400 of the loan gives
        ' 4100−2000+400=2500.
        Assert.Equal(2500D, Cash())
        Assert.Equal({"5000 2000", "1000 400"}, Fresh.Rows("select * from lend order by autoid").Cast(Of DataRow).Select(Function(r) r("moneys") & " " & r("paiedmoneys")))
        Ui.Pump(1500)
        ' Total counts loans by their unpaid part: cash 2500 + bank 1000 − 3000 still owed on the
        ' borrowing + 600 still owed on the loan = 1100.
        Assert.Equal("1100", main.total.Text)
        Ui.Pick(f.lvw1, 1)
        ' The loan in row 1 still has 600 of its 1000 outstanding, so it cannot be marked as paid
        ' off.
        Assert.Equal({"该笔借款记录还没有平帐，不能标记为已还清!"}, MsgBoxes.Answer(Sub() f.MenuClean.PerformClick()))
        Repay(f, 1, "600")
        Ui.Pick(f.lvw1, 1)
        ' After a further 600 the loan is settled (cash 2500+600=3100), and marking it paid off
        ' drops it from the list.
        f.MenuClean.PerformClick()
        Assert.Equal(1, f.lvw1.Items.Count)
        Ui.Pick(f.lvw1, 0)
        ' Deleting the borrowing asks twice and reverses its 5000 in and 2000 out:
        ' 3100−5000+2000=100.
        Assert.Equal(2, MsgBoxes.Answer(Sub() f.MenuDel.PerformClick(), MsgBoxResult.Yes, MsgBoxResult.Yes).Count)
        Assert.Equal(100D, Cash())
        ' ToolBarButton2 brings the settled loan into the list; it is the only row left in the
        ' lend table.
        Ui.Raise(f.tb1, "OnButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton2))
        Ui.Pick(f.lvw1, 0)
        ' Deleting the settled loan asks only once, and cash stays at 100.
        Assert.Equal(1, MsgBoxes.Answer(Sub() f.MenuDel.PerformClick(), MsgBoxResult.Yes).Count)
        Assert.Equal(100D, Cash())
        Assert.Equal(0, Fresh.Rows("select * from lend").Count)
    End Sub
End Class
