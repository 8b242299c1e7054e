''' <summary>
''' Each test signs in, looks up a receipt of 1000 with 600 already settled and opens the refund
''' panel through OpenRefund, then posts refunds through btnRefundSave and checks the warnings and
''' the RECEIPTREFUND rows. Only the remaining 400 can be refunded, and Refunds counts the saved
''' rows for a receipt, so that a refused post can be shown to have written nothing.
''' </summary>
<Collection("Site")>
Public Class RefundTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>A receipt of 1000 of which 600 is settled, looked up, with the refund panel open.</summary>
    Private Function OpenRefund(ByVal hospital As String, ByVal receiptNo As String) As Browser
        ' The customer and bank codes are built from the hospital code, so every test gets its own
        ' rows in the shared database.
        AddCustomer(site, "C" & hospital, "Refund Health")
        ' The 600 is settled against a bill number equal to the receipt number, with no BILL row,
        ' leaving a balance of 1000 - 600 = 400.
        AddSettled(site, AddReceipt(site, receiptNo, "C" & hospital, hospital, 1000), "OP", receiptNo, 600)
        site.Sql("INSERT INTO BANK VALUES (@p0, 'Deposit Bank', @p1)", "B" & hospital, hospital)
        ' The refund panel is only reachable after a successful lookup, so the receipt search
        ' comes before RefundButton.
        Return New Browser(site, "CASHIER", hospital).Press("btnSearch", "txtRecNo", receiptNo).Press("RefundButton")
    End Function

    ''' <summary>
    ''' The count is joined through the receipt's serial, because RECEIPTREFUND stores RC_SLNO and
    ''' not the receipt number.
    ''' </summary>
    Private Function Refunds(ByVal receiptNo As String) As Long
        Return CLng(site.Sql("SELECT COUNT(*) FROM RECEIPTREFUND f JOIN RECEIPT r ON r.RC_SLNO = f.RC_SLNO WHERE r.RC_NO = @p0", receiptNo))
    End Function

    <Fact>
    Public Sub TheBalanceIsRefundedAndTheReceiptIsThenSettled()
        Dim page As Browser = OpenRefund("RF1", "008001")
        Assert.Contains("id=""divRefund""", page.Html)
        Assert.Equal("0.00", page.Value("txt_refundCash"))
        Assert.Equal("0.00", page.Value("txt_refundTotal"))

        ' 400 is exactly the balance, so this refund is accepted.
        page.Press("btnRefundSave", "txt_refundCash", "400", "txt_refundTotal", "400", "txtRemarks", "Balance returned")
        Assert.Equal({"Refund successful"}, page.Warnings())
        ' The saved row carries the signed-in user code and the remarks typed.
        Assert.Equal(400.0, site.Sql("SELECT RFN_CASH FROM RECEIPTREFUND f JOIN RECEIPT r ON r.RC_SLNO = f.RC_SLNO WHERE r.RC_NO = '008001' AND RFC_USERCODE = 'CASHIER' AND RFC_REMARKS = 'Balance returned'"))
        ' Saving again refunds nothing more.
        Assert.Contains("Refund amount should not be greater than total collection", page.Press("btnRefundSave", "txt_refundCash", "400", "txt_refundTotal", "400").Warnings().Single())
        ' The second save was refused, so one refund row remains.
        Assert.Equal(1, Refunds("008001"))
        ' A fresh lookup now reports the receipt as settled, since the refund has used up its
        ' balance.
        Assert.Equal({"Amount settled/Refund"}, New Browser(site, "CASHIER", "RF1").Press("btnSearch", "txtRecNo", "008001").Warnings())
    End Sub

    <Fact>
    Public Sub ClearEmptiesThePanelAndCloseShowsTheBillsAgain()
        ' The bill's customer code equals the one that OpenRefund creates ("C" & "RF2"), so the
        ' bill belongs to the refunded receipt's customer.
        AddBill(site, "OP", "800201", -20, 100, "CRF2", "RF2")
        Dim page As Browser = OpenRefund("RF2", "008002")
        ' While the refund panel is open, the grid is expected to show no bills.
        Assert.Empty(page.Bills())
        page.Press("btnRefundClear", "txt_refundCash", "50", "txt_Bank", "City")
        Assert.Equal("", page.Value("txt_refundCash"))
        Assert.Equal("", page.Value("txt_Bank"))
        ' Closing the panel brings the customer's bill back into the grid.
        page.Press("btnRefundClose")
        Assert.DoesNotContain("id=""divRefund""", page.Html)
        Assert.Equal({"800201"}, page.Bills().Keys)
    End Sub

    <Fact>
    Public Sub OnlyTheBalanceCanBeRefunded()
        Dim page As Browser = OpenRefund("RF3", "008003")
        Assert.Equal({"Please enter the amount"}, page.Press("btnRefundSave", "txt_refundTotal", "").Warnings())
        ' 500 is more than the 400 balance.
        Assert.Equal({"Refund amount should not be greater than total collection:400.00"}, page.Press("btnRefundSave", "txt_refundCash", "500", "txt_refundTotal", "500").Warnings())
        ' 300 is less than the balance, since the refund must be the whole 400.
        Assert.Equal({"Refund amount should not be less than total collection:400.00"}, page.Press("btnRefundSave", "txt_refundCash", "300", "txt_refundTotal", "300").Warnings())
        ' A total that is not a number is expected to be refused in the same way as a low amount.
        Assert.Equal({"Refund amount should not be less than total collection:400.00"}, page.Press("btnRefundSave", "txt_refundCash", "400", "txt_refundTotal", "four hundred").Warnings())
        Assert.Equal(0, Refunds("008003"))
    End Sub

    <Fact>
    Public Sub ChequeAndCardRefundsNeedTheirDetails()
        Dim page As Browser = OpenRefund("RF4", "008004")
        ' A cheque amount without a cheque date is refused.
        Assert.Equal({"Enter cheque date"}, page.Press("btnRefundSave", "txt_refunCheck", "400", "txt_refundTotal", "400").Warnings())
        ' Browser posts what the page last rendered, so the earlier cheque amount is set back to 0
        ' here to make this a card refund.
        Assert.Contains("Enter card name", page.Press("btnRefundSave", "txt_refunCheck", "0", "txt_refundCredit", "400", "txt_refundTotal", "400", "txt_Cheque_DD_No", "4111").Warnings())
        ' A card date one day in the past is expected to count as expired.
        Assert.Contains("Credit card expired", page.Press("btnRefundSave", "txt_refundCredit", "400", "txt_refundTotal", "400", "txt_Account_No", "A N Other",
                                                        "txt_Cheque_DD_No", "4111", "txt_Cheque_DD_Date", Shown(-1), "txt_Bank", "City").Warnings())
        ' The card amount from the previous post is zeroed, and the details are complete apart
        ' from the hospital bank, which is the only thing reported missing.
        Assert.Equal({"Please select amount releasing bank"}, page.Press("btnRefundSave", "txt_refundCredit", "0", "txt_refunCheck", "400", "txt_refundTotal", "400",
                                                                        "txt_Cheque_DD_No", "CHQ9", "txt_Cheque_DD_Date", Shown(0), "txt_Bank", "City").Warnings())
        Assert.Equal(0, Refunds("008004"))
        page.Press("btnRefundSave", "txt_refunCheck", "400", "txt_refundTotal", "400", "txt_Cheque_DD_No", "CHQ9", "txt_Cheque_DD_Date", Shown(0),
                   "txt_Bank", "City", "DropDownList_dep_bank", "BRF4")
        Assert.Equal({"Refund successful"}, page.Warnings())
        ' SQLite's || joins the stored cheque number, date, bank and hospital bank, so that one
        ' comparison checks all four.
        Assert.Equal("CHQ9|" & Day(0) & "|City|BRF4", site.Sql("SELECT RFC_CHQDDNO || '|' || RFD_CHQDDDATE || '|' || RFC_BANK || '|' || RFC_HOSPITALBANK FROM RECEIPTREFUND f
                                                              JOIN RECEIPT r ON r.RC_SLNO = f.RC_SLNO WHERE r.RC_NO = '008004' AND RFN_CHEQUE = 400"))
    End Sub

    <Fact>
    Public Sub ACashShiftMustBeOpenWhereShiftsApply()
        ' The MULTIHOSPITAL row's last column is set to 'Y', and with it the refund is expected to
        ' need an open cash shift for the user.
        site.Sql("INSERT INTO MULTIHOSPITAL VALUES ('RF5', 'Shift Hospital', 'Y')")
        Dim page As Browser = OpenRefund("RF5", "008005")
        Assert.Equal({"No cash shift is open for this user. Open a shift first."}, page.Press("btnRefundSave", "txt_refundCash", "400", "txt_refundTotal", "400").Warnings())
        Assert.Equal(0, Refunds("008005"))
        ' This shift row has an opening time of yesterday and no closing time, which is expected
        ' to count as open.
        site.Sql("INSERT INTO CASHSHIFT VALUES ('CASHIER', 'RF5', @p0, NULL)", Day(-1) & " 08:00:00")
        Assert.Equal({"Refund successful"}, page.Press("btnRefundSave", "txt_refundCash", "400", "txt_refundTotal", "400").Warnings())
    End Sub

End Class
