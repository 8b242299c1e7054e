''' <summary>
''' Drives the cashier's receipt page through a Browser against the shared Site, then checks both
''' the page and the rows saved in RECEIPT and RECEIPTDETAIL. Every test adds its own customer,
''' hospital code, receipt and bill numbers, because all tests share one database and must not see
''' each other's rows. Each test follows the same order: add rows, open or search the page, save,
''' then read back with Detail or Stored. Zeros builds the form values that a posted grid would
''' carry.
''' </summary>
<Collection("Site")>
Public Class SaveTests
    ''' <summary>
    ''' The one Site instance of the "Site" collection, so rows added here stay visible to later
    ''' tests in the collection.
    ''' </summary>
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Joins each detail row to its receipt so that columns may name either table (d. or r.). The
    ''' columns text is pasted into the SQL, and only the bill number is a parameter. It returns the
    ''' first value of the first row, or Nothing when the bill has no detail row, which is what
    ''' Assert.Null relies on.
    ''' </summary>
    Private Function Detail(ByVal billNo As String, ByVal columns As String) As Object
        Return site.Sql("SELECT " & columns & " FROM RECEIPTDETAIL d JOIN RECEIPT r ON r.RC_SLNO = d.RC_SLNO WHERE d.OPC_SLNO = @p0", billNo)
    End Function

    ''' <summary>
    ''' Counts receipts plus receipt details for one hospital code, so 0 means the page stored
    ''' nothing at all for it.
    ''' </summary>
    Private Function Stored(ByVal hospital As String) As Long
        Return CLng(site.Sql("SELECT (SELECT COUNT(*) FROM RECEIPT WHERE MH_CODE = @p0) + (SELECT COUNT(*) FROM RECEIPTDETAIL WHERE MH_CODE = @p0)", hospital))
    End Function

    ''' <summary>What the page's script sets after the grid is bound: every "text" input of the rows to 0.</summary>
    Private Shared Function Zeros(ByVal rows As Integer, ByVal ParamArray changes() As String) As String()
        ' For rows = 2 this gives 16 strings, four name/value pairs per row. txtWriteOff is not
        ' among them, so any write-off already on the page is still posted.
        Dim all As New List(Of String)
        ' rows = 0 adds no pairs and returns only the changes.
        For i As Integer = 0 To rows - 1
            For Each field As String In {"txtPaid", "txtDiscount", "txtReject", "txtExtra"}
                all.AddRange({Browser.Row(i, field), "0"})
            Next
        Next
        ' The changes come after the zeros, so a field named in both is posted twice, with the
        ' change last.
        all.AddRange(changes)
        Return all.ToArray()
    End Function

    ''' <summary>
    ''' Receipt of 1000 against bills of 600 and 800, with 600 and 300 paid: 900 is billed and 100
    ''' is left on the receipt. 900101 is cleared and drops out of Bills, while 900102 still owes
    ''' 800 - 300 = 500.
    ''' </summary>
    <Fact>
    Public Sub PaidAmountsSavedAgainstAReceiptAreAllocatedAndLowerTheDues()
        AddCustomer(site, "SVC1", "Save Health")
        Dim serial As Long = AddReceipt(site, "009001", "SVC1", "SV1", 1000)
        AddBill(site, "OP", "900101", -20, 600, "SVC1", "SV1")
        AddBill(site, "IP", "900102", -20, 800, "SVC1", "SV1")
        Dim page As Browser = New Browser(site, "CASHIER", "SV1").Press("btnSearch", "txtRecNo", "009001")
        page.Raise("btSave", "", Browser.Row(0, "txtPaid"), "600", Browser.Row(1, "txtPaid"), "300")
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Equal("900.00", page.Text("lblTBill"))
        Assert.Equal("100.00", page.Text("divLbl_TotalBalance"))
        Assert.Equal(New Dictionary(Of String, String) From {{"900102", "500.00"}}, page.Bills())
        ' Details are numbered in row order: the first bill gets order 1, and the saving user is
        ' stored with it.
        Assert.Equal(serial & "|1|600.0|CASHIER", Detail("900101", "d.RC_SLNO || '|' || d.RDN_ORDER || '|' || d.RDN_NETAMOUNT || '|' || d.RDC_USERCODE"))
        Assert.Equal(serial & "|2|300.0", Detail("900102", "d.RC_SLNO || '|' || d.RDN_ORDER || '|' || d.RDN_NETAMOUNT"))
    End Sub

    <Fact>
    Public Sub OneRowIsSavedThroughItsSaveButton()
        AddCustomer(site, "SVC2", "Row Health")
        AddReceipt(site, "009002", "SVC2", "SV2", 1000)
        AddBill(site, "OP", "900201", -20, 400, "SVC2", "SV2")
        AddBill(site, "OP", "900202", -20, 300, "SVC2", "SV2")
        Dim page As Browser = New Browser(site, "CASHIER", "SV2").Press("btnSearch", "txtRecNo", "009002")
        ' An image button posts its click point as .x/.y, so this saves row 1 alone. Row 0's bill
        ' keeps its full 400 due.
        page.Press(Browser.Row(1, "btnSave.x"), Browser.Row(1, "btnSave.y"), "1", Browser.Row(1, "txtPaid"), "300")
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Equal("300.00", page.Text("lblTBill"))
        Assert.Equal(New Dictionary(Of String, String) From {{"900201", "400.00"}}, page.Bills())
        Assert.Equal(300.0, Detail("900202", "d.RDN_NETAMOUNT"))
    End Sub

    <Fact>
    Public Sub ANewReceiptWithBillsTakesTheNextNumberAndItsPaymentModes()
        AddCustomer(site, "SVC3", "New Receipt Health")
        AddReceipt(site, "009301", "SVC3", "SV3", 10, withDetails:="Y")
        AddBill(site, "OP", "930101", -20, 500, "SVC3", "SV3")
        ' Adds the hospital bank chosen in ddlBanks and the BPDD payment row that is expected back
        ' as RCC_BPCODE.
        site.Sql("INSERT INTO BANK VALUES ('BSV3', 'Hospital Bank', 'SV3'); INSERT INTO BANKPAYMENT VALUES ('BPDD', 'Cheque/DD', 'Y')")
        Dim page As Browser = New Browser(site, "CASHIER", "SV3").Open()
        page.Press("btnSearchBill", "chkWithbills", "on", "hdnCustomerCode", "SVC3", "txtCustomer", "New Receipt Health")
        Assert.Equal({"930101"}, page.Bills().Keys)
        ' Cash 200 plus cheque 300 matches hdntotalamt 500, which the one row pays in full.
        page.Raise("btSave", "", "chkWithbills", "on", "hdnCounterCode", "CSV3", "hdntotalamt", "500", "txtCash", "200", "txtCheque", "300",
                   "txtChequeNo", "CQ1", "txtChequeDate", Shown(0), "txtBank", "City Bank", "ddlBanks", "BSV3", Browser.Row(0, "txtPaid"), "500")
        Assert.Contains("ShowPrintDialog();", page.Html)
        ' The financial year starts in April, so a month from January to March takes the previous
        ' year as its start.
        Dim start As Integer = If(Date.Today.Month >= 4, Date.Today.Year, Date.Today.Year - 1)
        Assert.Equal("200.0|300.0|CQ1|City Bank|BSV3|BPDD|D|CSV3|SVC3|" & start & "-" & (start + 1) & "|Y",
                     site.Sql("SELECT RCN_CASH || '|' || RCN_CHEQUE || '|' || RCC_CHQDDNO || '|' || RCC_BANK || '|' || RCC_HOSPITALBANK || '|' || RCC_BPCODE || '|' ||
                               RCC_BANKTRANSTYPE || '|' || CN_CODE || '|' || CU_CODE || '|' || RCC_FINYEAR || '|' || RCC_WITHDETAILS FROM RECEIPT WHERE RC_NO = '009302' AND MH_CODE = 'SV3'"))
        Assert.Equal("009302|500.0", Detail("930101", "r.RC_NO || '|' || d.RDN_NETAMOUNT"))
        ' The only bill was paid in full, so no dues remain.
        Assert.Empty(page.Bills())
    End Sub

    <Fact>
    Public Sub ModeWWritesOffTheBillsOfTheReceiptGiven()
        AddCustomer(site, "SVC4", "Writeoff Health")
        Dim serial As Long = AddReceipt(site, "009401", "SVC4", "SV4", 500)
        AddBill(site, "OP", "940101", -20, 120, "SVC4", "SV4")
        AddBill(site, "PH", "940102", -20, 80, "SVC4", "SV4")
        ' Mode W fills each row's write-off with its due amount: 120 for the first row, and 120 +
        ' 80 = 200 in total.
        Dim page As Browser = New Browser(site, "CASHIER", "SV4").Open("?Mode=W&RecNo=009401")
        Assert.Equal("120.00", page.Value(Browser.Row(0, "txtWriteOff")))
        Assert.Equal("200.00", page.Text("lblTWrite"))
        ' Zeros leaves the write-offs as the page filled them and only clears the other inputs.
        page.Raise("btSave", "", Zeros(2))
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Empty(page.Bills())
        Assert.Equal(serial & "|120.0", Detail("940101", "d.RC_SLNO || '|' || d.RDN_WRITEOFF"))
        Assert.Equal(serial & "|80.0", Detail("940102", "d.RC_SLNO || '|' || d.RDN_WRITEOFF"))
    End Sub

    <Fact>
    Public Sub ModeWWithoutAReceiptMakesAWriteOffReceipt()
        AddCustomer(site, "SVC5", "Writeoff Receipt Health")
        AddBill(site, "OP", "950101", -20, 120, "SVC5", "SV5")
        AddBill(site, "OP", "950102", -20, 80, "SVC5", "SV5")
        Dim page As Browser = New Browser(site, "CASHIER", "SV5").Open("?Mode=W")
        ' Searching before a customer is chosen gives one warning, and the page stays usable.
        Assert.Equal({"Please select any customer"}, page.Press("btnSearchBill").Warnings())
        page.Press("btnSearchBill", "hdnCustomerCode", "SVC5")
        page.Raise("btSave", "", Zeros(2))
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Empty(page.Bills())
        ' The first receipt for SV5 is numbered 000001, and its RCN_DISPUTE holds the 200 written
        ' off.
        Assert.Equal("000001|200.0|SVC5", site.Sql("SELECT RC_NO || '|' || RCN_DISPUTE || '|' || CU_CODE FROM RECEIPT WHERE MH_CODE = 'SV5'"))
        Assert.Equal("000001|120.0", Detail("950101", "r.RC_NO || '|' || d.RDN_WRITEOFF"))
        Assert.Equal("000001|80.0", Detail("950102", "r.RC_NO || '|' || d.RDN_WRITEOFF"))
    End Sub

    <Fact>
    Public Sub WithoutAReceiptDiscountAndWriteOffRowsMakeANewReceipt()
        AddCustomer(site, "SVC6", "Discount Health")
        AddBill(site, "OP", "960101", -20, 300, "SVC6", "SV6")
        AddBill(site, "OP", "960102", -20, 100, "SVC6", "SV6")
        Dim page As Browser = New Browser(site, "CASHIER", "SV6").Open()
        page.Press("btnSearchBill", "hdnCustomerCode", "SVC6")
        ' The page's script keeps the totals of the rows in these hidden fields.
        page.Raise("btSave", "", Zeros(2, Browser.Row(0, "txtWriteOff"), "50.5", "hidTotWriteOff", "50.5", "hidTotDiscount", "0", "hidTotPending", "0"))
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Equal("000001|50.5|50.5", Detail("960101", "r.RC_NO || '|' || d.RDN_WRITEOFF || '|' || r.RCN_DISPUTE"))
        ' The all-zero row makes no detail row.
        Assert.Null(Detail("960102", "d.RD_SLNO"))
        ' 300 - 50.5 leaves 249.50 due, and the untouched bill keeps its 100.00.
        Assert.Equal(New Dictionary(Of String, String) From {{"960101", "249.50"}, {"960102", "100.00"}},
                     page.Press("btnSearchBill", "hdnCustomerCode", "SVC6").Bills())
    End Sub

    <Fact>
    Public Sub ANewReceiptWithBillsIsRefusedWhenItsDetailsAreWrong()
        AddCustomer(site, "SVC7", "Refused Health")
        AddBill(site, "OP", "970101", -20, 500, "SVC7", "SV7")
        Dim page As Browser = New Browser(site, "CASHIER", "SV7").Open()
        page.Press("btnSearchBill", "chkWithbills", "on", "hdnCustomerCode", "SVC7")
        ' Every call posts the same valid base fields, then the changes, so each assert below
        ' changes only what triggers one warning.
        Dim save = Function(changes() As String) page.Raise("btSave", "", {"chkWithbills", "on", "hdnCounterCode", "CSV7", "hdntotalamt", "500", "txtRecDate", Shown(0),
                                                                                     Browser.Row(0, "txtPaid"), "500"}.Concat(changes).ToArray()).Warnings()
        ' With 500 paid on the row, the receipt amount and cash of 400 do not match it.
        Assert.Equal({"Receipt amount and collection amount not tally"}, save({"hdntotalamt", "400", "txtCash", "400"}))
        ' The date is one that does not exist, so it is refused before anything else is checked.
        Assert.Equal({"Enter valid receipt date"}, save({"txtRecDate", "31/02/2026", "txtCash", "500"}))
        Assert.Equal({"Select any counter"}, save({"hdnCounterCode", "", "txtCash", "500"}))
        Assert.Equal({"Enter cheque date"}, save({"txtCheque", "500", "txtChequeNo", "CQ7"}))
        Assert.Equal({"Credit card expired"}, save({"txtCheque", "", "txtCredit", "500", "txtAccNo", "A N Other", "txtChequeNo", "4111", "txtChequeDate", Shown(-1)}))
        ' A row's own faults stop the save before the receipt is stored.
        Assert.Equal({"Discount is not allowed in this receipt #"}, save({"txtCredit", "", "txtCash", "500", Browser.Row(0, "txtDiscount"), "10"}))
        Assert.Equal({"Error occured cannot save"}, save({"txtCash", "500", Browser.Row(0, "txtDiscount"), "0", Browser.Row(0, "txtReject"), "x"}))
        ' A row save posting 600 against a bill of 500 is refused with the row's own warning.
        Assert.Equal({"Billed amount cannot greater than <br> amount due"},
                     page.Press(Browser.Row(0, "btnSave.x"), Browser.Row(0, "btnSave.y"), "1", "chkWithbills", "on", "hdnCounterCode", "CSV7", "hdntotalamt", "600",
                                "txtRecDate", Shown(0), "txtCash", "600", Browser.Row(0, "txtReject"), "0", Browser.Row(0, "txtPaid"), "600").Warnings())
        ' None of the refused saves left a receipt or a detail behind.
        Assert.Equal(0, Stored("SV7"))
        ' Put right, the row's own Save stores the receipt and the row together.
        page.Press(Browser.Row(0, "btnSave.x"), Browser.Row(0, "btnSave.y"), "1", "hdntotalamt", "500", "txtCash", "500", Browser.Row(0, "txtPaid"), "500")
        Assert.Contains("ShowPrintDialog();", page.Html)
        ' The new receipt takes number 000001 and keeps the counter posted earlier.
        Assert.Equal("000001|500.0|CSV7", Detail("970101", "r.RC_NO || '|' || d.RDN_NETAMOUNT || '|' || r.CN_CODE"))
    End Sub

    ''' <summary>
    ''' Receipt 300, bill 500. Paid 250 plus reject 260 is 510, over the 500 due; paid 400 is over
    ''' the 300 collected; and posting only zeros asks for a paid amount.
    ''' </summary>
    <Fact>
    Public Sub RowsThatBreakTheReceiptsRulesAreRefused()
        AddCustomer(site, "SVC8", "Rules Health")
        AddReceipt(site, "009801", "SVC8", "SV8", 300)
        AddBill(site, "OP", "980101", -20, 500, "SVC8", "SV8")
        Dim page As Browser = New Browser(site, "CASHIER", "SV8").Press("btnSearch", "txtRecNo", "009801")
        Dim save = Function(changes() As String) page.Raise("btSave", "", Zeros(1, changes)).Warnings()
        Assert.Equal({"Discount is not allowed in this receipt #"}, save({Browser.Row(0, "txtDiscount"), "10"}))
        Assert.Equal({"Billed amount cannot greater than <br> amount due"}, save({Browser.Row(0, "txtPaid"), "250", Browser.Row(0, "txtReject"), "260"}))
        Assert.Equal({"Paid amount cannot greater then collected amount "}, save({Browser.Row(0, "txtPaid"), "400"}))
        Assert.Equal({"Enter paid amount"}, save({}))
        Assert.Equal({"Paid amount cannot greater then collected amount "},
                     page.Press(Browser.Row(0, "btnSave.x"), Browser.Row(0, "btnSave.y"), "1", Browser.Row(0, "txtPaid"), "400").Warnings())
        ' No refused save, whether the grid's or the row's, wrote a detail for the bill.
        Assert.Equal(0, CLng(site.Sql("SELECT COUNT(*) FROM RECEIPTDETAIL WHERE OPC_SLNO = '980101'")))
    End Sub

    ''' <summary>
    ''' Both users get a write-off limit of 100 at SV9, and only TRUSTED holds WRITEOFF_LIMIT. A
    ''' write-off of 150 therefore stops LIMITED but passes for TRUSTED.
    ''' </summary>
    <Fact>
    Public Sub AWriteOffAboveTheUsersLimitIsRefusedUnlessTheUserMayExceedIt()
        AddCustomer(site, "SVC9", "Limit Health")
        AddReceipt(site, "009901", "SVC9", "SV9", 300)
        AddBill(site, "OP", "990101", -20, 500, "SVC9", "SV9")
        ' The UPDATE has no WHERE, so it changes every hospital in the shared database.
        site.Sql("INSERT INTO USERHOSPITAL VALUES ('LIMITED', 'SV9', 100), ('TRUSTED', 'SV9', 100); INSERT INTO USERMENU VALUES ('TRUSTED', 'SV9', 'WRITEOFF_LIMIT');
                  UPDATE HOSPITAL SET HS_HOC = 'Y'")
        ' Finally puts HS_HOC back even when an assert fails, so the other tests run with 'N'.
        Try
            Dim page As Browser = New Browser(site, "LIMITED", "SV9").Press("btnSearch", "txtRecNo", "009901")
            Assert.Equal({"WriteOff exceeded"}, page.Raise("btSave", "", Zeros(1, Browser.Row(0, "txtWriteOff"), "150")).Warnings())
            Assert.Null(Detail("990101", "d.RD_SLNO"))
            page = New Browser(site, "TRUSTED", "SV9").Press("btnSearch", "txtRecNo", "009901")
            page.Raise("btSave", "", Zeros(1, Browser.Row(0, "txtWriteOff"), "150"))
            Assert.Equal(150.0, Detail("990101", "d.RDN_WRITEOFF"))
            ' The limit is on write-offs: in Mode W a payment above it is taken.
            page = New Browser(site, "LIMITED", "SV9").Open("?Mode=W&RecNo=009901")
            page.Raise("btSave", "", Zeros(1, Browser.Row(0, "txtPaid"), "150", Browser.Row(0, "txtWriteOff"), "50"))
            Assert.Contains("ShowSuccess();", page.Html)
            ' The bill already has TRUSTED's detail with write-off 150, so the write-off of 50
            ' picks out the new row, whose net amount is 150.
            Assert.Equal(150.0, site.Sql("SELECT RDN_NETAMOUNT FROM RECEIPTDETAIL WHERE OPC_SLNO = '990101' AND RDN_WRITEOFF = 50"))
        Finally
            site.Sql("UPDATE HOSPITAL SET HS_HOC = 'N'")
        End Try
    End Sub

End Class
