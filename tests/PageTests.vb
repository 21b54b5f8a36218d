Option Explicit On

Imports System.Net
Imports System.Net.Http
Imports System.Web
Imports MySqlConnector
Imports Xunit

' Each test works the page as a user does, through the running site, and reads the page and the database.
Public Class ViewTests

    ''' <summary>
    ''' Two bill lines on a 1500 receipt, the second locked. The footer totals add both lines, so
    ''' paid is 1000 + 450 = 1450.00 and pending is 5 + 7 = 12.00, while extra, write-off and
    ''' discount come from BILL-1 alone.
    ''' </summary>
    <Fact>
    Public Sub ViewShowsReceiptBillsTotalsAndLockedBill()
        Dim rcc As Integer = Db.AddReceipt("900101", 1500, "CHQ101", Nothing)
        Db.AddBill(rcc, 1, "BILL-1", 1000, extra:=50, writeOff:=20, discount:=10, pending:=5)
        Db.AddBill(rcc, 2, "BILL-2", 450, pending:=7)
        Db.Lock(rcc, 2)

        Dim page As Browser = Browser.Open("900101")

        Assert.Equal("900101", page.Text("lblReceiptNo"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), page.Text("lblReceiptDate"))
        Assert.Equal("Test Insurer", page.Text("lblCustomer"))
        ' Two decimals because the seeded Hospital row has Hon_Decimal 2, which FormatDecimal
        ' turns into "0.00".
        Assert.Equal("1500.00", page.Text("lblChqAmt"))
        Assert.Equal("Cheque/DD No :", page.Text("Span2"))
        Assert.Equal("CHQ101", page.Text("lblChqNo"))
        Assert.Contains(">BILL-1<", page.Html)
        Assert.Contains(">1000.00<", page.Html)
        Assert.Contains(">BILL-2<", page.Html)
        Assert.Contains(">450.00<", page.Html)
        Assert.Equal("1450.00", page.Text("lblPaidamt"))
        Assert.Equal("50.00", page.Text("lblExtraamt"))
        Assert.Equal("20.00", page.Text("lblwriteoff"))
        Assert.Equal("10.00", page.Text("lbldiscount"))
        Assert.Equal("12.00", page.Text("lblpending"))
        Assert.Equal("", page.Text("dgLIBatch_ctl02_lblStatus_0"))
        Assert.Equal("Locked", page.Text("dgLIBatch_ctl03_lblStatus_1"))
        Assert.Contains(Browser.CancelBox(0), page.Html)
        Assert.DoesNotContain(Browser.CancelBox(1), page.Html)
    End Sub

    <Fact>
    Public Sub BankTransferShowsBankRefInsteadOfCheque()
        Db.AddBill(Db.AddReceipt("900102", 100, Nothing, "NEFT102"), 1, "BILL-1", 100)

        Dim page As Browser = Browser.Open("900102")

        Assert.Equal("Bank Ref # :", page.Text("Span5"))
        Assert.DoesNotContain("Cheque/DD No", page.Html)
        Assert.Equal("NEFT102", page.Text("lblChqNo"))
    End Sub

    <Fact>
    Public Sub UnknownReceiptShowsNoData()
        ' No receipt 900199 was added, so the page finds no rows and renders no ToolDiv.
        Dim page As Browser = Browser.Open("900199")

        Assert.Contains("No data found.", page.Html)
        Assert.DoesNotContain("id=""ToolDiv""", page.Html)
    End Sub

    <Fact>
    Public Sub RequestWithoutSessionIsSentToSignIn()
        ' This Browser has not signed in and does not follow redirects, so the 302 from
        ' CheckSession is seen as it is.
        Dim response As HttpResponseMessage = New Browser(followRedirects:=False).Go(Browser.PageAddress("900101"))

        Assert.Equal(HttpStatusCode.Redirect, response.StatusCode)
        ' The Location header may be relative, so it is resolved against Site before its path and
        ' query are compared.
        Assert.Equal("/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(Browser.PageAddress("900101")), New Uri(Browser.Site, response.Headers.Location).PathAndQuery, ignoreCase:=True)
    End Sub

    <Fact>
    Public Sub AmountsFollowTheHospitalsDecimals()
        ' Hon_Decimal 3 makes FormatDecimal return "0.000". The Finally puts back 2 because every
        ' test shares the Hospital row.
        Db.Execute("UPDATE Hospital SET Hon_Decimal = 3")
        Try
            ' Bill 1000.125 plus extra 0.5 equals the receipt's 1000.625, so the receipt balances
            ' at three decimals.
            Db.AddBill(Db.AddReceipt("900103", 1000.625D, "CHQ103", Nothing), 1, "BILL-1", 1000.125D, extra:=0.5D)

            Dim page As Browser = Browser.Open("900103")

            Assert.Equal("1000.625", page.Text("lblChqAmt"))
            Assert.Contains(">1000.125<", page.Html)
            Assert.Equal("1000.125", page.Text("lblPaidamt"))
            Assert.Equal("0.500", page.Text("lblExtraamt"))
        Finally
            Db.Execute("UPDATE Hospital SET Hon_Decimal = 2")
        End Try
    End Sub
End Class

Public Class CancelTests

    ''' <summary>
    ''' Only the second row's box is ticked, so BILL-A must stay and BILL-B must drop out of the
    ''' reloaded grid, which lists only lines with Rcn_Cancel 'N'.
    ''' </summary>
    <Fact>
    Public Sub CancelsTickedBill()
        Dim rcc As Integer = Db.AddReceipt("900201", 300, "CHQ201", Nothing)
        Db.AddBill(rcc, 1, "BILL-A", 100)
        Db.AddBill(rcc, 2, "BILL-B", 200)
        Dim page As Browser = Browser.Open("900201")

        page.Save(Browser.CancelBox(1), "on", "txtRemark", "Duplicate bill")

        Assert.True(page.Message("Success", "Data Cancelled Successfully.."), page.Html)
        Assert.Contains(">BILL-A<", page.Html)
        Assert.DoesNotContain(">BILL-B<", page.Html)
        Assert.Equal("N", Db.Line(rcc, 1)("Rcn_Cancel"))
        Assert.Equal("Y", Db.Line(rcc, 2)("Rcn_Cancel"))
        Assert.Equal("Duplicate bill", Db.Line(rcc, 2)("Rcn_Cancelreason"))
    End Sub

    ''' <summary>
    ''' Each case gives one reason to refuse: no reason text, a receipt entered on the posting date,
    ''' or a lock added after the page was rendered.
    ''' </summary>
    <Theory>
    <InlineData("900211", "", False, False, "Enter reason for cancel")>
    <InlineData("900212", "Wrong bill", True, False, "Cannot cancel . Already posted into FA.")>
    <InlineData("900213", "Wrong bill", False, True, "Another user opened the same receipt, cannot edit..")>
    Public Sub RefusedCancelLeavesTheBill(ByVal rcNo As String, ByVal reason As String, ByVal enteredOnPostDate As Boolean, ByVal lockedAfterOpening As Boolean, ByVal expected As String)
        Dim rcc As Integer = Db.AddReceipt(rcNo, 100, "CHQ", Nothing, If(enteredOnPostDate, Db.PostDate, Date.Today))
        Db.AddBill(rcc, 1, "BILL-A", 100)
        Dim page As Browser = Browser.Open(rcNo)
        ' The lock comes after Open, so the page still offered the cancel box and the refusal has
        ' to happen at save time, when UpdateBillCancelDetails' NOT EXISTS on BillLock matches no
        ' row.
        If lockedAfterOpening Then Db.Lock(rcc, 1)

        page.Save(Browser.CancelBox(0), "on", "txtRemark", reason)

        Assert.True(page.Message("Warning", expected), page.Html)
        Assert.Equal("N", Db.Line(rcc, 1)("Rcn_Cancel"))
    End Sub
End Class

Public Class FinishTests

    <Fact>
    Public Sub FinishesTalliedReceipt()
        Dim rcc As Integer = Db.AddReceipt("900301", 300, "CHQ301", Nothing)
        Db.AddBill(rcc, 1, "BILL-A", 100)
        Db.AddBill(rcc, 2, "BILL-B", 150, extra:=50)
        Dim page As Browser = Browser.Open("900301")

        page.Save("chkFinish", "on", "txtFinRemarks", "Settled in full")

        Assert.True(page.Message("Success", "Bill successfully finished."), page.Html)
        Assert.Contains("ParentDialogClose();", page.Html)
        Dim receipt As DataRow = Db.Receipt("900301")
        Assert.Equal("F", receipt("Rcc_Finish"))
        Assert.Equal("Settled in full", receipt("Rcc_Finremarks"))
        ' Rcd_Finaldate comes from CURDATE(), and Rcc_Finuser comes from the session's user code,
        ' ADMIN from Browser.Open.
        Assert.Equal(Date.Today, receipt("Rcd_Finaldate"))
        Assert.Equal("ADMIN", receipt("Rcc_Finuser"))
    End Sub

    ''' <summary>
    ''' The lines total 100 + 200 = 300. The cases are: no remarks, the box unticked, a receipt of
    ''' 350 leaving Bal 50, and a receipt already finished on the posting date.
    ''' </summary>
    <Theory>
    <InlineData("900311", "", True, 300, "", "Enter remarks")>
    <InlineData("900312", "Done", False, 300, "", "Please mark the receipt as finished")>
    <InlineData("900313", "Done", True, 350, "", "Cannot finish the receipt, amount is not tallied with detail amount.")>
    <InlineData("900314", "Done", True, 300, "2020-06-30", "Cannot update finish date . Already posted into FA.")>
    Public Sub RefusedFinishLeavesTheReceipt(ByVal rcNo As String, ByVal remarks As String, ByVal ticked As Boolean, ByVal amount As Integer, ByVal finishedOn As String, ByVal expected As String)
        Dim rcc As Integer = Db.AddReceipt(rcNo, amount, "CHQ", Nothing)
        Db.AddBill(rcc, 1, "BILL-A", 100)
        Db.AddBill(rcc, 2, "BILL-B", 200)
        ' Marks the receipt finished on that date directly in the table without setting
        ' Rcc_Finuser, so the NULL check below still holds for this case.
        If finishedOn <> "" Then Db.Execute("UPDATE Receipt SET Rcc_Finish = 'F', Rcd_Finaldate = @date WHERE Rcc_Slno = @rcc",
                                            New MySqlParameter("@date", Date.Parse(finishedOn)), New MySqlParameter("@rcc", rcc))
        Dim page As Browser = Browser.Open(rcNo)

        ' Nothing leaves chkFinish out of the post, the way a browser sends an unticked box.
        page.Save("chkFinish", If(ticked, "on", Nothing), "txtFinRemarks", remarks)

        Assert.True(page.Message("Warning", expected), page.Html)
        ' Only a completed finish writes Rcc_Finuser, so NULL proves nothing was saved.
        Assert.True(IsDBNull(Db.Receipt(rcNo)("Rcc_Finuser")))
    End Sub
End Class
