''' <summary>
''' Each test drives the settlement page through Browser against the shared Site fixture, adding its
''' own customer, receipt and bills with Data and then asserting on the fields, totals, grid rows
''' and ShowError warnings that the page renders. Tests in the "Site" collection share one fixture
''' and do not run in parallel, so each test uses its own customer, hospital and receipt codes to
''' keep its rows apart from the others'. Receipt lookup (btnSearch) must come before the bill
''' searches (btnSearchBill), because those search within the looked-up customer's bills.
''' </summary>
<Collection("Site")>
Public Class LookupTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub AReceiptIsFoundByItsPaddedNumberWithItsTotalsAndItsCustomersBills()
        AddCustomer(site, "LKC1", "Lookup Health", creditDays:=30)
        ' The receipt's serial is kept so that AddSettled can record 250 already taken from bill
        ' 730101 against this receipt.
        Dim serial As Long = AddReceipt(site, "007301", "LKC1", "LK1", 1000, dayOffset:=-5)
        AddBill(site, "OP", "730101", -45, 400, "LKC1", "LK1")
        AddBill(site, "IP", "730102", -60, 300, "LKC1", "LK1")
        ' This bill belongs to another customer, so it must not appear even though it falls within
        ' the dates.
        AddBill(site, "OP", "730103", -60, 500, "LKX", "LK1")
        ' This bill is dated 20 days back, later than the bill search's to date of 35 days back,
        ' so it stays out of the grid.
        AddBill(site, "OP", "730104", -20, 700, "LKC1", "LK1")
        AddSettled(site, serial, "OP", "730101", 250)

        ' The number is typed as "7301", and the page is expected to pad it to the stored
        ' six-digit "007301" before finding the receipt.
        Dim page As Browser = New Browser(site, "CASHIER", "LK1").Press("btnSearch", "txtRecNo", "7301")
        Assert.Equal("007301", page.Value("txtRecNo"))
        Assert.Equal("Lookup Health", page.Value("divLbl_CustName"))
        Assert.Equal(Shown(-5), page.Text("divLbl_RecDate"))
        Assert.Equal("1000.00", page.Text("divLbl_TotalColl"))
        Assert.Equal("250.00", page.Text("lblTBill"))
        ' The balance is the collection less what earlier saves took: 1000 - 250 = 750.
        Assert.Equal("750.00", page.Text("divLbl_TotalBalance"))
        ' The bills searched are those of the credit days before the receipt, back 60 days more.
        Assert.Equal(Shown(-35), page.Value("txtTDate"))
        ' The to date is the receipt day less the customer's 30 credit days (-5 - 30 = -35), and
        ' the from date is 60 days before that (-35 - 60 = -95).
        Assert.Equal(Shown(-95), page.Value("txtFDate"))
        ' The due amount is the net less what was settled: 400 - 250 = 150 for 730101, while
        ' 730102 has nothing settled and shows its full 300.
        Assert.Equal(New Dictionary(Of String, String) From {{"730101", "150.00"}, {"730102", "300.00"}}, page.Bills())
        Assert.Equal("Total Bills : 2", page.Text("lblbillcount"))
        ' The due total sums the rows shown: 150 + 300 = 450.
        Assert.Equal("Total Due Amount : 450.00", page.Text("lbldueamt"))
        Assert.Empty(page.Warnings())
    End Sub

    <Fact>
    Public Sub EachSearchTypeNarrowsTheBills()
        AddCustomer(site, "LKC2", "Search Health")
        AddReceipt(site, "007302", "LKC2", "LK2", 1000)
        AddBill(site, "OP", "730201", -20, 100, "LKC2", "LK2", "LKP1", "Anita Rao", "LKCL1")
        AddBill(site, "OP", "730202", -20, 200, "LKC2", "LK2", "LKP2", "Ravi Kumar", "LKCL2")
        AddBill(site, "PH", "730203", -20, 300, "LKC2", "LK2", "LKP3-NEW", "Sunita Das", "LKCL3")
        ' The PATIENT row records LKP3's new number, which PatientBLL.PatientNumberConvert returns
        ' in place of the number typed.
        site.Sql("INSERT INTO PATIENT VALUES ('LKP3', 'Sunita Das', 'LKP3-NEW')")
        Dim page As Browser = New Browser(site, "CASHIER", "LK2").Press("btnSearch", "txtRecNo", "007302")
        Assert.Equal(3, page.Bills().Count)

        page.Press("btnSearchBill", "ddlSearch", "BillNo", "txtSearch", "730202")
        Assert.Equal({"730202"}, page.Bills().Keys)
        ' A transferred patient's bills stand under the new number.
        page.Press("btnSearchBill", "ddlSearch", "PatientNo", "txtSearch", "LKP3")
        Assert.Equal({"730203"}, page.Bills().Keys)
        ' After the search, the box holds the converted number rather than the one typed.
        Assert.Equal("LKP3-NEW", page.Value("txtSearch"))
        Assert.Equal("Patient No :", page.Text("lblSearch"))
        page.Press("btnSearchBill", "ddlSearch", "PatientName", "txtSearch", "anita")
        ' The name is typed in lower case, so this match depends on the name search ignoring case.
        Assert.Equal({"730201"}, page.Bills().Keys)
        page.Press("btnSearchBill", "ddlSearch", "ClaimNo", "txtSearch", "LKCL2")
        Assert.Equal({"730202"}, page.Bills().Keys)
        Assert.Equal("Claim # :", page.Text("lblSearch"))
    End Sub

    <Fact>
    Public Sub VerifiedClaimsAreSearchedByBatch()
        AddCustomer(site, "LKC3", "Claims Health")
        Dim serial As Long = AddReceipt(site, "007303", "LKC3", "LK3", 1000)
        AddBill(site, "OP", "730301", -20, 100, "LKC3", "LK3", verified:="Y", batchNo:="LKB1")
        AddBill(site, "IP", "730302", -20, 200, "LKC3", "LK3", verified:="Y", batchNo:="LKB1")
        AddBill(site, "OP", "730303", -20, 300, "LKC3", "LK3", verified:="Y", batchNo:="LKB2")
        AddBill(site, "OP", "730304", -20, 400, "LKC3", "LK3")
        AddSettled(site, serial, "IP", "730302", 200)
        Dim page As Browser = New Browser(site, "CASHIER", "LK3").Press("btnSearch", "txtRecNo", "007303")

        page.Press("btnSearchBill", "txtBatcNo", "LKB1")
        ' A batch number without the verified-only box checked is refused with a warning.
        Assert.Equal({"Please select verified bills"}, page.Warnings())
        ' A batch's claims come whole, settled ones too; without a batch, only what is still due.
        page.Press("btnSearchBill", "chkVerBillOnly", "on", "txtBatcNo", "LKB1")
        ' 730302 is fully settled but is still listed at 0.00 because it is in batch LKB1, while
        ' 730303 (batch LKB2) and the unverified 730304 are left out.
        Assert.Equal(New Dictionary(Of String, String) From {{"730301", "100.00"}, {"730302", "0.00"}}, page.Bills())
        page.Press("btnSearchBill", "chkVerBillOnly", "on", "txtBatcNo", "")
        ' With no batch, 730302 drops out because nothing is due on it, and 730304 stays out
        ' because it is unverified.
        Assert.Equal({"730301", "730303"}, page.Bills().Keys)
    End Sub

    <Fact>
    Public Sub ALookupThatCannotBeMadeWarns()
        AddCustomer(site, "LKC4", "Warning Health")
        ' The receipt is marked as having details and its whole 500 is settled, so the lookup
        ' should report it settled instead of listing bills.
        Dim settled As Long = AddReceipt(site, "007304", "LKC4", "LK4", 500, withDetails:="Y")
        AddSettled(site, settled, "OP", "730401", 500)
        AddReceipt(site, "007305", "LKC4", "LK4", 500, cancelled:="Y")
        AddReceipt(site, "007306", "LKC4", "LK4", 500, dayOffset:=-400)
        ' Each lookup below starts from Open, so no state from the previous post carries into the
        ' next one.
        Dim page As New Browser(site, "CASHIER", "LK4")

        Assert.Equal({"Enter receipt #"}, page.Open().Press("btnSearch", "txtRecNo", "").Warnings())
        Assert.Equal({"From date should not be greater than to date"}, page.Open().Press("btnSearch", "txtRecNo", "007304", "txtRFDate", Shown(0), "txtRTDate", Shown(-1)).Warnings())
        Assert.Equal({"Enter valid from date"}, page.Open().Press("btnSearch", "txtRecNo", "007304", "txtRFDate", "").Warnings())
        ' No receipt with this number exists.
        Assert.Equal({"Receipt not found/cancelled/refunded"}, page.Open().Press("btnSearch", "txtRecNo", "007399").Warnings())
        Assert.DoesNotContain("id=""RefundButton""", page.Html)
        ' This receipt is marked cancelled.
        Assert.Equal({"Receipt not found/cancelled/refunded"}, page.Open().Press("btnSearch", "txtRecNo", "007305").Warnings())
        ' This receipt is dated 400 days back, earlier than the default receipt from date of six
        ' months back.
        Assert.Equal({"Receipt not found/cancelled/refunded"}, page.Open().Press("btnSearch", "txtRecNo", "007306").Warnings())
        Assert.Equal({"Amount settled."}, page.Open().Press("btnSearch", "txtRecNo", "007304").Warnings())
        Assert.DoesNotContain("id=""RefundButton""", page.Html)
        Assert.Empty(page.Bills())
    End Sub

    <Fact>
    Public Sub PagingKeepsTheRows()
        AddCustomer(site, "LKC5", "Paging Health")
        ' The settlement is recorded against a bill number that has no BILL row, so it changes the
        ' receipt's totals but not any bill's due amount.
        AddSettled(site, AddReceipt(site, "007307", "LKC5", "LK5", 1000), "OP", "730599", 10.5D)
        For i As Integer = 1 To 51
            ' The bills are dated 59 to 9 days back, and all fall between the from date of 65 days
            ' back and the to date of 5 days back, since the credit days are 0.
            AddBill(site, "OP", (730500 + i).ToString(), -60 + i, 10, "LKC5", "LK5")
        Next
        Dim page As Browser = New Browser(site, "CASHIER", "LK5").Press("btnSearch", "txtRecNo", "007307")
        ' The grid is expected to show 50 rows on a page, so the 51st bill goes to the second
        ' page.
        Assert.Equal(50, page.Bills().Count)
        Assert.Equal({"730551"}, page.Raise("grdBatch", "Page$2").Bills().Keys)
        Assert.Equal("10.50", page.Value("txtTTotal"))
        ' The balance is 1000 - 10.50 = 989.50, and it is expected to hold across the paging
        ' postback.
        Assert.Equal("989.50", page.Text("divLbl_TotalBalance"))
        ' Returning to the first page brings back all 50 rows, so the bill list has to be kept
        ' between postbacks.
        Assert.Equal(50, page.Raise("grdBatch", "Page$1").Bills().Count)
    End Sub

    <Fact>
    Public Sub ClearAndCancelResetWhatTheyReset()
        AddCustomer(site, "LKC6", "Clear Health")
        AddReceipt(site, "007308", "LKC6", "LK6", 1000)
        AddBill(site, "OP", "730601", -20, 100, "LKC6", "LK6", "LKP6")
        Dim page As Browser = New Browser(site, "CASHIER", "LK6").Press("btnSearch", "txtRecNo", "007308")
        page.Press("btnSearchBill", "txtBatcNo", "", "ddlSearch", "PatientNo", "txtSearch", "LKP6")
        Assert.Single(page.Bills())

        ' Clear resets only the bill search; the receipt stays loaded, as its collection total of
        ' 1000.00 shows.
        page.Press("btnClear")
        Assert.Empty(page.Bills())
        Assert.Equal("", page.Value("txtSearch"))
        Assert.Equal("Bill #", page.Text("lblSearch"))
        Assert.Equal("BillNo", page.Value("ddlSearch"))
        Assert.Equal(Shown(0, months:=-6), page.Value("txtRFDate"))
        Assert.Equal("", page.Text("lblbillcount"))
        Assert.Equal("1000.00", page.Text("divLbl_TotalColl"))

        ' Cancel resets the receipt too, and it puts both receipt dates at today instead of the
        ' six-month range that Clear restores.
        page.Press("btnCancel")
        Assert.Equal("", page.Value("txtRecNo"))
        Assert.Equal(Shown(0), page.Value("txtRFDate"))
        Assert.Equal(Shown(0), page.Value("txtRTDate"))
        Assert.Equal("0.00", page.Text("divLbl_TotalColl"))
        Assert.Equal("", page.Value("divLbl_CustName"))
    End Sub

    <Fact>
    Public Sub BillRowsAreEditableAsTheReceiptAndTheTDSEditAllow()
        AddCustomer(site, "LKC7", "Rows Health")
        AddReceipt(site, "007309", "LKC7", "LK7", 1000)
        AddBill(site, "OP", "730701", -20, 100, "LKC7", "LK7")
        Dim page As Browser = New Browser(site, "CASHIER", "LK7").Press("btnSearch", "txtRecNo", "007309")
        ' Row(0, ...) names grdBatch$ctl02$..., the first data row on display.
        Assert.Equal("0.00", page.Value(Browser.Row(0, "txtPaid")))
        ' The TDS box is only rendered when the page is opened with TDSEdit=Y.
        Assert.False(page.Fields().ContainsKey(Browser.Row(0, "txtTDS")))
        page = New Browser(site, "CASHIER", "LK7").Open("?TDSEdit=Y").Press("btnSearch", "txtRecNo", "007309")
        Assert.Equal("0.00", page.Value(Browser.Row(0, "txtTDS")))
        ' Without a receipt, only discount and write-off can be entered.
        page = New Browser(site, "CASHIER", "LK7").Open().Press("btnSearchBill", "hdnCustomerCode", "LKC7")
        ' The customer code is posted straight into the hidden field, so no receipt is loaded when
        ' the bills are searched.
        Assert.False(page.Fields().ContainsKey(Browser.Row(0, "txtPaid")))
        Assert.Equal("0.00", page.Value(Browser.Row(0, "txtWriteOff")))
    End Sub

    <Fact>
    Public Sub TheBillSearchKeepsToItsModulesAndDates()
        AddCustomer(site, "LKC8", "Modules Health")
        AddReceipt(site, "007310", "LKC8", "LK8", 1000)
        AddBill(site, "OP", "731001", -20, 100, "LKC8", "LK8")
        AddBill(site, "IP", "731002", -20, 100, "LKC8", "LK8")
        AddBill(site, "PH", "731003", -20, 100, "LKC8", "LK8")
        AddBill(site, "BL", "731004", -20, 100, "LKC8", "LK8")
        Dim page As Browser = New Browser(site, "CASHIER", "LK8").Press("btnSearch", "txtRecNo", "007310")
        Assert.Equal(4, page.Bills().Count)
        ' Passing Nothing removes the field from the post, which is how an unchecked box is sent,
        ' so only the OP and PH bills remain.
        Assert.Equal({"731001", "731003"}, page.Press("btnSearchBill", "chkIp", Nothing, "chkBilling", Nothing).Bills().Keys)
        Assert.Equal({"Please select any modules"}, page.Press("btnSearchBill", "chkOp", Nothing, "chkIp", Nothing, "chkParmacy", Nothing, "chkBilling", Nothing,
                                                              "txtSearch", "731001").Warnings())
        ' The search text is cleared here so that it does not narrow the date check that follows.
        Assert.Equal({"From date should not be greater than to date"}, page.Press("btnSearchBill", "txtSearch", "", "txtFDate", Shown(-1), "txtTDate", Shown(-30)).Warnings())
        ' Bill dates of 20 days back lie within -21 to -19, and the boxes keep what the previous
        ' post left unchecked, so only the IP bill is found once chkIp is on again.
        Assert.Equal({"731002"}, page.Press("btnSearchBill", "txtFDate", Shown(-21), "txtTDate", Shown(-19), "chkIp", "on").Bills().Keys)
    End Sub

End Class
