Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Credit bill settlement: receipts (money that an insurance company paid), the company's bills
    ''' and claims, what each receipt settled of them, and refunds of a receipt's balance.
    ''' </summary>
    Public Class InsuranceBLL

#Region "Settings and lists"

        ''' <summary>The format of the hospital's amounts: "#0.00", or "#0.000" for three decimals.</summary>
        Public Function FormatDecimal() As String
            ' Uses the first row that HospitalBLL.Retrieve returns: with HS_DECIMAL 3 the string
            ' is "#0." followed by three zeros. An empty HOSPITAL table makes the (0) index throw.
            Return "#0." & New String("0"c, New HospitalBLL().Retrieve(New Criteria)(0).HospitalDecimal)
        End Function

        ''' <summary>"Y" when write-off limits per user apply.</summary>
        Public Function GetHospitalHOC() As String
            ' Scalar takes the first column of the first row; with no HOSPITAL row it returns
            ' Nothing and CStr passes that on, while a NULL column makes CStr throw.
            Return CStr(Db.Scalar("SELECT HS_HOC FROM HOSPITAL"))
        End Function

        Public Function GetCounters(ByVal multiHospitalCode As String) As DataTable
            ' Only counters whose CN_MHCODE equals the given code exactly are listed, sorted by
            ' description.
            Return Db.Query("SELECT CN_CODE, CNC_DESC FROM COUNTER WHERE CN_MHCODE = @mh ORDER BY CNC_DESC", "@mh", multiHospitalCode)
        End Function

        Public Function GetBanksByMH_CODE(ByVal multiHospitalCode As String) As DataTable
            ' Same lookup as GetCounters, for the banks tied to the hospital by BK_MHCODE.
            Return Db.Query("SELECT BKC_CODE, BKC_DESC FROM BANK WHERE BK_MHCODE = @mh ORDER BY BKC_DESC", "@mh", multiHospitalCode)
        End Function

        ''' <summary>The swipe machines; sw_code holds the machine's bank and its code: "bank,code".</summary>
        Public Function GetSwipemachines() As DataTable
            ' SQLite's || joins the two codes, so bank B1 and code 7 give "B1,7"; if either column
            ' is NULL, sw_code is NULL.
            Return Db.Query("SELECT SW_BKCODE || ',' || SW_CODE AS sw_code, SWC_DESC AS Swc_Desc FROM SWIPEMACHINE ORDER BY SWC_DESC")
        End Function

        Public Function Getbankpayment() As DataTable
            ' Every payment type, sorted by its BPC_PAYTYPES text.
            Return Db.Query("SELECT BP_CODE, BPC_PAYTYPES FROM BANKPAYMENT ORDER BY BPC_PAYTYPES")
        End Function

        ''' <summary>The bank payment code that cheques and DDs are paid in by.</summary>
        Public Function GetbankpaymentCredit_DD() As String
            ' When several codes are flagged for cheques and DDs, ORDER BY with LIMIT 1 takes the
            ' lowest; when none is, Scalar returns Nothing and the If turns it into an empty
            ' string.
            Return CStr(If(Db.Scalar("SELECT BP_CODE FROM BANKPAYMENT WHERE BPC_CHEQUEDD = 'Y' ORDER BY BP_CODE LIMIT 1"), ""))
        End Function

        ''' <summary>Today's financial year, such as "2026-2027", from the month the hospital's year starts in.</summary>
        Public Function GetFinantialYear() As String
            ' A month outside 1 to 12 makes the Date constructor below throw.
            Dim startMonth As Integer = New IndentBLL().GetHospitalSettings().FinYearStartingMonth
            Dim start As New Date(Date.Today.Year, startMonth, 1)
            ' The year starts on the first of the start month; if that day is still ahead this
            ' calendar year, the current financial year began last year.
            If start > Date.Today Then start = start.AddYears(-1)
            ' The year ends eleven months after it starts. Start month 4 with today in February of
            ' year Y: start is April of Y-1 and the end month is March of Y, giving "(Y-1)-Y".
            ' Start month 1 gives the same year twice.
            Return start.Year & "-" & start.AddMonths(11).Year
        End Function

#End Region

#Region "Receipts"

        ''' <summary>The hospital's next receipt number, six digits or more.</summary>
        Public Function GenerateReceiptNo(ByVal dto As DTO) As String
            ' RC_NO is text, so it is cast to INTEGER before MAX: a largest number of 000123 gives
            ' 124 and then "000124", and a hospital with no receipts gives "000001". PadLeft only
            ' adds zeros, so numbers past 999999 keep all their digits; in SQLite a value with no
            ' leading digits casts to 0.
            Return CLng(Db.Scalar("SELECT COALESCE(MAX(CAST(RC_NO AS INTEGER)), 0) + 1 FROM RECEIPT WHERE MH_CODE = @mh", "@mh", dto.MultiHospitalCode)).ToString().PadLeft(6, "0"c)
        End Function

        ''' <summary>The order number that the next detail line of the receipt takes.</summary>
        Public Function receiptorder(ByVal receiptSlno As String) As Integer
            ' MAX over no rows is NULL, so COALESCE makes the first line of a receipt 1; a receipt
            ' whose highest order is 3 gets 4.
            Return CInt(Db.Scalar("SELECT COALESCE(MAX(RDN_ORDER), 0) + 1 FROM RECEIPTDETAIL WHERE RC_SLNO = @sl", "@sl", receiptSlno))
        End Function

        ''' <summary>
        ''' The receipt of that number in the hospital that is not cancelled, within the receipt-date
        ''' range (a date left at its default is no bound), with its customer, amount, refunds and
        ''' what its details settled.
        ''' </summary>
        Public Function GetRecieptDetails(ByVal fromDate As Date, ByVal toDate As Date, ByVal receiptNo As String, ByVal counterCode As String, ByVal multiHospitalCode As String) As DataTable
            ' Amount adds the five payment columns, and any NULL among them makes it NULL; Refund
            ' is NULL, not 0, when the receipt has no refund rows. The inner JOIN drops a receipt
            ' whose customer row is missing, while the LEFT JOINs keep receipts with no patient,
            ' authority, category or totals. An empty counter code matches every counter. The from
            ' bound compares stored text, which works because a yyyy-MM-dd HH:mm:ss value sorts
            ' after its bare date; the to bound passes RCD_DATE through date() so a receipt timed
            ' late on the last day still matches.
            Return Db.Query("SELECT r.RC_NO, r.RC_SLNO AS RCC_SLNO, strftime('%d/%m/%Y', r.RCD_DATE) AS RCD_DATE, r.CU_CODE, c.CUC_NAME, c.CUN_CRDAYS, c.CUN_TDSPER, " &
                            "CAST(r.RCN_CASH + r.RCN_CHEQUE + r.RCN_DD + r.RCN_CREDITCARD + r.RCN_NEFT AS REAL) AS Amount, " &
                            "(SELECT SUM(f.RFN_CASH + f.RFN_CHEQUE + f.RFN_DD + f.RFN_CREDITCARD + f.RFN_NEFT) FROM RECEIPTREFUND f WHERE f.RC_SLNO = r.RC_SLNO) AS Refund, " &
                            "r.RCC_WITHDETAILS, r.RCC_CHQDDNO, r.RCC_PTNO, p.PTC_PTNAME, r.RCC_PATIENTADVANCE AS PATIENTADVANCE, " &
                            "a.DAC_DESC AS DisAuthority, r.DA_CODE, g.DCC_DESC AS DisCategory, r.DC_CODE, r.RCC_FILEATTACH AS FILEATTACH, " &
                            "t.BILLAMOUNT, t.DISCOUNT, t.WRITEOFF, t.EXTRA, t.PENDING " &
                            "FROM RECEIPT r JOIN CUSTOMER c ON c.CU_CODE = r.CU_CODE " &
                            "LEFT JOIN PATIENT p ON p.PT_NO = r.RCC_PTNO LEFT JOIN DISCOUNTAUTHORITY a ON a.DA_CODE = r.DA_CODE " &
                            "LEFT JOIN DISCOUNTCATEGORY g ON g.DC_CODE = r.DC_CODE LEFT JOIN RECEIPTTOTAL t ON t.RC_SLNO = r.RC_SLNO " &
                            "WHERE r.RC_NO = @no AND r.MH_CODE = @mh AND r.RCC_CANCEL = 'N' AND (@cn = '' OR r.CN_CODE = @cn) " &
                            "AND (@from IS NULL OR r.RCD_DATE >= @from) AND (@to IS NULL OR date(r.RCD_DATE) <= @to)",
                            "@no", receiptNo, "@mh", multiHospitalCode, "@cn", counterCode, "@from", Db.DateBound(fromDate), "@to", Db.DateBound(toDate))
        End Function

        ''' <summary>What the receipt's details add up to: BILLAMOUNT (paid), DISCOUNT, EXTRA, WRITEOFF, PENDING (rejected), TDS.</summary>
        Public Function GetTotalAmountByRecieptNo(ByVal receiptSlno As String) As DataTable
            ' Filters on the RECEIPT row, so an unknown serial gives an empty table, while a known
            ' receipt with no RECEIPTTOTAL row gives one row of zeros.
            Return Db.Query("SELECT COALESCE(t.BILLAMOUNT, 0) AS BILLAMOUNT, COALESCE(t.DISCOUNT, 0) AS DISCOUNT, COALESCE(t.EXTRA, 0) AS EXTRA, " &
                            "COALESCE(t.WRITEOFF, 0) AS WRITEOFF, COALESCE(t.PENDING, 0) AS PENDING, COALESCE(t.TDS, 0) AS TDS " &
                            "FROM RECEIPT r LEFT JOIN RECEIPTTOTAL t ON t.RC_SLNO = r.RC_SLNO WHERE r.RC_SLNO = @sl", "@sl", receiptSlno)
        End Function

        ''' <summary>
        ''' Stores a new receipt with its payment modes; the DTO comes back with RecieptSlno set, or
        ''' empty when it was not stored.
        ''' </summary>
        Public Function InsertReceiptMaster(ByVal collection As CollectionDTO, ByVal tran As IDbTransaction) As CollectionDTO
            Try
                ' When the caller passes a transaction, the insert runs in it and nothing here
                ' rolls it back on failure; the caller owns that transaction and must roll it back
                ' or commit it.
                Db.InTransaction(tran, Sub(t) StoreReceipt(t, collection))
            Catch ex As Exception
                ' Errors are not rethrown: an empty RecieptSlno is the only failure sign the
                ' caller gets back.
                collection.RecieptSlno = ""
                LogError("InsertReceiptMaster", ex, collection.UserCode)
            End Try
            Return collection
        End Function

        ''' <summary>A new receipt and its detail rows in one transaction: all stored, or none.</summary>
        Public Function InsertAllReciept(ByVal collection As CollectionDTO, ByVal insurance As InsuranceDto, ByVal flag As String, ByVal tran As IDbTransaction) As Boolean
            Try
                ' The receipt is inserted first so its new row id exists before any detail refers
                ' to it.
                Db.InTransaction(tran, Sub(t)
                                           StoreReceipt(t, collection)
                                           For Each detail As ReceiptDetailsDto In insurance.ReceiptItemsList
                                               ' Each detail is pointed at the new receipt;
                                               ' StoreDetail converts this text with CLng.
                                               detail.RecieptSlno = collection.RecieptSlno
                                               StoreDetail(t, detail)
                                           Next
                                       End Sub)
                Return True
            Catch ex As Exception
                ' If a detail fails after the receipt insert, collection.RecieptSlno still holds
                ' the id of the row that was rolled back, so callers must go by the False result,
                ' not by that field.
                LogError("InsertAllReciept", ex, collection.UserCode)
                Return False
            End Try
        End Function

        Public Function InsertRecieptDetails(ByVal detail As ReceiptDetailsDto) As Boolean
            Dim details As New InsuranceDto
            ' The single detail goes through the list path, so it gets its own committed
            ' transaction and the same logging.
            details.ReceiptItemsList.Add(detail)
            Return InsertAllRecieptDetails(details, "")
        End Function

        ''' <summary>Stores the detail rows: all of them, or none.</summary>
        Public Function InsertAllRecieptDetails(ByVal insurance As InsuranceDto, ByVal flag As String) As Boolean
            Try
                ' Always Nothing here: these rows never join a caller's transaction, and one
                ' failing row rolls back the whole list. An empty list commits nothing and returns
                ' True.
                Db.InTransaction(Nothing, Sub(t)
                                              For Each detail As ReceiptDetailsDto In insurance.ReceiptItemsList
                                                  StoreDetail(t, detail)
                                              Next
                                          End Sub)
                Return True
            Catch ex As Exception
                ' No user code is at hand here, so the log line has an empty user.
                LogError("InsertAllRecieptDetails", ex, "")
                Return False
            End Try
        End Function

        ''' <summary>Stores a refund of the receipt (RecieptSlno) with its payment modes; True when stored.</summary>
        Public Function RefundReceiptMaster(ByVal refund As CollectionDTO) As Boolean
            Try
                ' CLng of RecieptSlno runs inside the work, so an empty or non-numeric serial
                ' throws there and is caught below, giving False.
                Db.InTransaction(Nothing, Sub(t)
                                                     ' These rows are what the Refund column of
                                                     ' GetRecieptDetails sums; a ChequeOrDdDate left at
                                                     ' its default goes in as NULL through DateBound.
                                                     Db.Insert(t, "INSERT INTO RECEIPTREFUND (RC_SLNO, RFD_DATE, MH_CODE, CN_CODE, RFC_FINYEAR, RFC_USERCODE, RFC_PTNO, " &
                                                               "RFN_CASH, RFN_CHEQUE, RFN_DD, RFN_CREDITCARD, RFN_NEFT, RFC_CHQDDNO, RFD_CHQDDDATE, RFC_ACCOUNTNO, RFC_BANK, RFC_CARDNAME, " &
                                                               "RFC_HOSPITALBANK, RFC_BPCODE, RFC_BANKTRANSTYPE, RFC_REMARKS) VALUES (@sl, @date, @mh, @cn, @fy, @user, @pt, " &
                                                               "@cash, @cheque, @dd, @card, @neft, @chqno, @chqdate, @acc, @bank, @cardname, @hbank, @bp, @bptype, @remarks)",
                                                               "@sl", CLng(refund.RecieptSlno), "@date", Db.DateText(refund.receiptDate), "@mh", refund.MultiHospitalCode,
                                                               "@cn", refund.CounterCode, "@fy", refund.FinYear, "@user", refund.UserCode, "@pt", refund.PatientNo,
                                                               "@cash", refund.Cash, "@cheque", refund.Cheque, "@dd", refund.DD, "@card", refund.CreditCard, "@neft", refund.NEFTTransfer,
                                                               "@chqno", refund.ChequeOrDdNo, "@chqdate", Db.DateBound(refund.ChequeOrDdDate), "@acc", refund.AccountNo,
                                                               "@bank", refund.Bank, "@cardname", refund.CreditCardName, "@hbank", refund.HospitalBank,
                                                               "@bp", refund.Bp_code, "@bptype", refund.ins_Banktranstype, "@remarks", refund.RefundRemarks)
                                                 End Sub)
                Return True
            Catch ex As Exception
                LogError("RefundReceiptMaster", ex, refund.UserCode)
                Return False
            End Try
        End Function

        Private Sub StoreReceipt(ByVal t As IDbTransaction, ByVal collection As CollectionDTO)
            ' Db.Insert reads last_insert_rowid in the same command on the same connection, so the
            ' id set here is this receipt's row. RCC_WITHDETAILS is always 'Y' for receipts stored
            ' here; a default NeftDate or ChequeOrDdDate becomes NULL, but receiptDate is always
            ' written as full date-and-time text.
            collection.RecieptSlno = CStr(Db.Insert(t, "INSERT INTO RECEIPT (RC_NO, RCD_DATE, MH_CODE, CN_CODE, CU_CODE, RCC_FINYEAR, RCC_USERCODE, " &
                                                    "RCN_CASH, RCN_CHEQUE, RCN_DD, RCN_CREDITCARD, RCN_NEFT, RCC_CHQDDNO, RCD_CHQDDDATE, RCC_ACCOUNTNO, RCC_BANK, RCC_CARDNAME, " &
                                                    "RCC_SWIPECODE, RCC_HOSPITALBANK, RCC_BPCODE, RCC_BANKTRANSTYPE, RCD_NEFTDATE, RCC_NEFTREFNO, RCC_NEFTBANK, " &
                                                    "DA_CODE, DC_CODE, RCN_DISCOUNT, RCN_DISPUTE, RCN_PENDING, RCC_WITHDETAILS) VALUES (@no, @date, @mh, @cn, @cu, @fy, @user, " &
                                                    "@cash, @cheque, @dd, @card, @neft, @chqno, @chqdate, @acc, @bank, @cardname, @swipe, @hbank, @bp, @bptype, " &
                                                    "@neftdate, @neftref, @neftbank, @da, @dc, @discount, @dispute, @pending, 'Y')",
                                                    "@no", collection.RecieptNo, "@date", Db.DateText(collection.receiptDate), "@mh", collection.MultiHospitalCode,
                                                    "@cn", collection.CounterCode, "@cu", collection.CustomerCode, "@fy", collection.FinYear, "@user", collection.UserCode,
                                                    "@cash", collection.Cash, "@cheque", collection.Cheque, "@dd", collection.DD, "@card", collection.CreditCard,
                                                    "@neft", collection.NEFTTransfer, "@chqno", collection.ChequeOrDdNo, "@chqdate", Db.DateBound(collection.ChequeOrDdDate),
                                                    "@acc", collection.AccountNo, "@bank", collection.Bank, "@cardname", collection.CreditCardName,
                                                    "@swipe", collection.creditCardswipe_code, "@hbank", collection.HospitalBank, "@bp", collection.Bp_code,
                                                    "@bptype", collection.ins_Banktranstype, "@neftdate", Db.DateBound(collection.NeftDate), "@neftref", collection.NeftRefNo,
                                                    "@neftbank", collection.NeftBank, "@da", collection.DiscountAuthority, "@dc", collection.DicountCategory,
                                                    "@discount", collection.Discount, "@dispute", collection.DisputAmount, "@pending", collection.PendingAmt))
        End Sub

        Private Sub StoreDetail(ByVal t As IDbTransaction, ByVal detail As ReceiptDetailsDto)
            ' Module and OPC_SLNO are the keys BillsOf groups detail rows on, so Modules and
            ' BillSLNO must match the settled bill; RDN_NETAMOUNT, RDN_DISCOUNT, RDN_WRITEOFF and
            ' RDN_REJECTED are the amounts it subtracts, and only rows stored with CancelStatus
            ' "N" are counted. RDN_ORDER is taken from detail.Order as given.
            Db.Insert(t, "INSERT INTO RECEIPTDETAIL (RC_SLNO, RC_NO, RCD_DATE, RDN_ORDER, Module, OPC_SLNO, OPNO, OPDATE, IPNO, INSURANCECLAIM, OUCODE, CN_CODE, MH_CODE, " &
                         "PTNO, PATIENTNAME, RDC_PTNO, RDN_NETAMOUNT, RDN_TDSAMOUNT, RDN_TDSPERC, RDN_DISCOUNT, RDN_WRITEOFF, RDN_REJECTED, RDN_EXTRA, " &
                         "RDC_REMARKS, RDC_USERCODE, RDD_ENTERDATE, RDC_CANCEL) VALUES (@sl, @no, @date, @order, @module, @billsl, @bill, @billdate, @ip, @claim, @ou, @cn, @mh, " &
                         "@pt, @name, @ptno, @net, @tds, @tdsperc, @discount, @writeoff, @rejected, @extra, @remarks, @user, @entered, @cancel)",
                      "@sl", CLng(detail.RecieptSlno), "@no", detail.ReciepNo, "@date", Db.DateText(detail.RecieptDate), "@order", detail.Order,
                      "@module", detail.Modules, "@billsl", detail.BillSLNO, "@bill", detail.BillNo, "@billdate", Db.DateBound(detail.BillDate), "@ip", detail.IPNo,
                      "@claim", detail.ClaimNo, "@ou", detail.Oucode, "@cn", detail.CounterCode, "@mh", detail.MultiHospitalCode, "@pt", detail.PatientNo,
                      "@name", detail.PatientName, "@ptno", detail.PtNo, "@net", detail.NetAmount, "@tds", detail.TDSAmount, "@tdsperc", detail.TDSPerc,
                      "@discount", detail.Discount, "@writeoff", detail.WriteOff, "@rejected", detail.RejectedAmount, "@extra", detail.ExtraAmount,
                      "@remarks", detail.Remarks, "@user", detail.UserCode, "@entered", Db.DateText(detail.EnterDate), "@cancel", detail.CancelStatus)
        End Sub

        Private Sub LogError(ByVal method As String, ByVal ex As Exception, ByVal userCode As String)
            ' Call is needed in VB to invoke a method on a newly created object as a statement;
            ' the page name stays empty and the message carries the method name with the exception
            ' text.
            Call New GenFunction().AddToLogFile("Method : " & method & " , Exception: " & ex.Message, ex, "", userCode)
        End Sub

#End Region

#Region "Bills and claims"

        ''' <summary>
        ''' The customer's bills of the hospital whose due amount is left, by module (OP, IP,
        ''' pharmacy, billing), bill-date range (a date left at its default is no bound) and the
        ''' search given; an empty search value is no filter.
        ''' </summary>
        Public Function GetPendingBills(ByVal multiHospitalCode As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal patientNo As String, ByVal patientName As String,
                                        ByVal billNo As String, ByVal op As Boolean, ByVal ip As Boolean, ByVal pharmacy As Boolean, ByVal billing As Boolean,
                                        ByVal searchFrom As String, ByVal ipNo As String, ByVal batchNo As String, ByVal customerCode As String, ByVal claimNo As String) As DataTable
            ' Passes False, so only bills with something still due are returned.
            Return BillsOf(False, multiHospitalCode, fromDate, toDate, patientNo, patientName, billNo, op, ip, pharmacy, billing, batchNo, customerCode, claimNo)
        End Function

        ''' <summary>
        ''' The customer's claims: its verified bills, in claim batches, with what is due of them;
        ''' searched as GetPendingBills searches.
        ''' </summary>
        Public Function GetPendingClaims(ByVal multiHospitalCode As String, ByVal patientNo As String, ByVal ipNo As String, ByVal fromDate As Date, ByVal toDate As Date,
                                         ByVal searchPatientNo As String, ByVal patientName As String, ByVal billNo As String, ByVal op As Boolean, ByVal ip As Boolean,
                                         ByVal pharmacy As Boolean, ByVal billing As Boolean, ByVal searchFrom As String, ByVal claimType As String, ByVal batchNo As String,
                                         ByVal customerCode As String, ByVal claimNo As String) As DataTable
            ' The fixed patient number wins when it is not empty; VB treats Nothing as equal to
            ' "", so a Nothing patientNo also falls back to searchPatientNo.
            Return BillsOf(True, multiHospitalCode, fromDate, toDate, If(patientNo <> "", patientNo, searchPatientNo), patientName, billNo, op, ip, pharmacy, billing, batchNo, customerCode, claimNo)
        End Function

        ''' <summary>DUEAMOUNT is the bill's net amount less what saved receipt details took of it: paid, discount, write-off and rejected.</summary>
        Private Function BillsOf(ByVal claims As Boolean, ByVal multiHospitalCode As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal patientNo As String,
                                 ByVal patientName As String, ByVal billNo As String, ByVal op As Boolean, ByVal ip As Boolean, ByVal pharmacy As Boolean, ByVal billing As Boolean,
                                 ByVal batchNo As String, ByVal customerCode As String, ByVal claimNo As String) As DataTable
            ' Worked example: a bill with net 1000 and saved details paying 600, discounting 50
            ' and rejecting 100 has TAKEN 750 and DUEAMOUNT 250; TDS and extra amounts are not
            ' subtracted. The module flags go in as 1 or 0, which SQLite treats as true or false,
            ' so with all four False no bill matches. Pending-bill mode keeps only DUEAMOUNT above
            ' 0; claim mode keeps verified bills even when fully settled. Each text filter is
            ' skipped only for an empty string: Nothing becomes NULL, the @x = '' test is then not
            ' true, and no row matches.
            Return Db.Query("SELECT b.Module, b.OPC_SLNO, b.IPNO, b.CN_CODE, b.OUTLET, b.OPNO, strftime('%d/%m/%Y', b.OPDATE) AS OPDATE, b.PTNO, b.INSURANCECLAIM, b.PATIENTNAME, " &
                            "CAST(b.NETAMOUNT - COALESCE(s.TAKEN, 0) AS REAL) AS DUEAMOUNT, b.NETAMOUNT, b.OUCODE FROM BILL b LEFT JOIN " &
                            "(SELECT Module, OPC_SLNO, SUM(RDN_NETAMOUNT + RDN_DISCOUNT + RDN_WRITEOFF + RDN_REJECTED) AS TAKEN FROM RECEIPTDETAIL WHERE RDC_CANCEL = 'N' GROUP BY Module, OPC_SLNO) s " &
                            "ON s.Module = b.Module AND s.OPC_SLNO = b.OPC_SLNO WHERE b.MH_CODE = @mh AND (@cu = '' OR b.CU_CODE = @cu) " &
                            "AND ((@op AND b.Module = 'OP') OR (@ip AND b.Module = 'IP') OR (@ph AND b.Module = 'PH') OR (@bl AND b.Module = 'BL')) " &
                            "AND (@from IS NULL OR b.OPDATE >= @from) AND (@to IS NULL OR date(b.OPDATE) <= @to) AND (@pt = '' OR b.PTNO = @pt) " &
                            "AND (@name = '' OR b.PATIENTNAME LIKE '%' || @name || '%') AND (@bill = '' OR b.OPNO = @bill) " &
                            "AND (@claim = '' OR b.INSURANCECLAIM = @claim) AND (@batch = '' OR b.BLC_BATCHNO = @batch) " &
                            If(claims, "AND b.BLC_VERIFIED = 'Y' ", "AND b.NETAMOUNT - COALESCE(s.TAKEN, 0) > 0 ") & "ORDER BY b.OPDATE, b.OPNO",
                            "@mh", multiHospitalCode, "@cu", customerCode, "@op", If(op, 1, 0), "@ip", If(ip, 1, 0), "@ph", If(pharmacy, 1, 0), "@bl", If(billing, 1, 0),
                            "@from", Db.DateBound(fromDate), "@to", Db.DateBound(toDate), "@pt", patientNo, "@name", patientName, "@bill", billNo,
                            "@claim", claimNo, "@batch", batchNo)
        End Function

#End Region

    End Class

End Namespace
