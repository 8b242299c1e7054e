Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class NS_DischargeRequest
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Saves the batch grid's rows as receipt detail rows and picks one of four paths. With
    ''' query-string Mode "W", it either appends paid rows to the receipt in txtRecNo or, when that
    ''' box is blank, creates a new receipt for discount or write-off rows. In any other mode it can
    ''' first build a new receipt header from the payment fields (chkWithbills), then append paid
    ''' rows, or create a discount or write-off receipt when there is no receipt number. Every
    ''' insert call comes after its row loop, so a failed check stores nothing.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.ServerClick
        Dim collection As CollectionDTO
        Dim objDto As DTO
        ' objInsbll serves every data call in this handler: receipt order, receipt numbers,
        ' financial year, the HOC flag and the three insert methods.
        Dim objInsbll As New InsuranceBLL
        Dim lst As List(Of ReceiptDetailsDto)
        ' objInsDTO carries the finished row list (lst) to the insert calls. The header data
        ' travels separately in collection.
        Dim objInsDTO As New InsuranceDto
        lst = New List(Of ReceiptDetailsDto)
        ' These amounts are Doubles, but they are filled from Convert.ToDecimal results and
        ' converted back to Decimal at each comparison. dRowAmount is overwritten for each row.
        ' dPaidTotal accumulates over the accepted rows of one loop.
        Dim dTransferAmount, dRowAmount, dCashAmount, dChequeAmount, dCreditAmount, dDDAmount As Double
        Dim objGen As New GenFunction
        dRowAmount = 0
        Dim iRowCount As Integer
        Dim dPaidTotal As Double = 0
        dChequeAmount = 0
        dDDAmount = 0
        dCreditAmount = 0
        dTransferAmount = 0
        objDto = New DTO
        collection = New CollectionDTO
        ' Counts grid rows skipped because both of their qualifying amounts are zero. In the non-W
        ' paths, when this equals the grid's row count the save stops, so at least one row must
        ' carry an amount.
        Dim iEmptyRows As Integer = 0
        ' Base order number returned by receiptorder for the current receipt serial. Each stored
        ' row's Order is derived from it, either as base plus grid index or as base plus the
        ' number of kept rows after the first.
        Dim iReceiptOrder As Integer
        Dim CollectionResponse As Boolean
        Dim objRec As ReceiptDetailsDto

        Try
            ' Mode "W" selects the first two paths. Any other value, including a missing
            ' parameter, falls through to the Else block at 316.
            If Request.QueryString("Mode") = "W" Then
                ' A receipt number in txtRecNo means the receipt already exists. Only detail rows
                ' are inserted, through InsertAllRecieptDetails, and no header is built.
                If txtRecNo.Text.Trim.Length > 0 Then
                    If grdBatch.Rows.Count > 0 Then
                        Dim sTdsAmount As String
                        Dim sextraAmount As String
                        Dim sdiscount As String
                        Dim spaid As String
                        Dim sRejected As String
                        Dim sPatient As String
                        Dim sWriteoff As String

                        ' In this path every row is either stored or ends the save, so Order =
                        ' base + index is contiguous. For example, with base 10 the rows at
                        ' indexes 0, 1 and 2 get 10, 11 and 12.
                        iReceiptOrder = objInsbll.receiptorder(hdnRecSlNo.Value)
                        For iRowCount = 0 To grdBatch.Rows.Count - 1
                            objRec = New ReceiptDetailsDto
                            objRec.Order = iReceiptOrder + iRowCount
                            ' Each row's editable values are read as raw text. Later
                            ' Convert.ToDecimal calls throw on blank or non-numeric text, which
                            ' goes to the Catch block. Val returns 0 for the same text.
                            spaid = CType(grdBatch.Rows(iRowCount).FindControl("txtPaid"), TextBox).Text
                            sRejected = CType(grdBatch.Rows(iRowCount).FindControl("txtReject"), TextBox).Text
                            Dim sRemarks As String = CType(grdBatch.Rows(iRowCount).FindControl("txtRemarks"), TextBox).Text
                            sdiscount = CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox).Text
                            sWriteoff = CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox).Text
                            sextraAmount = CType(grdBatch.Rows(iRowCount).FindControl("txtExtra"), TextBox).Text
                            sPatient = CType(grdBatch.Rows(iRowCount).FindControl("lblPatientname"), Label).Text
                            sTdsAmount = CType(grdBatch.Rows(iRowCount).FindControl("txtTDS"), TextBox).Text
                            ' An empty hdnDiscount means this receipt takes no discount, so any
                            ' positive discount stops the whole save. And evaluates both operands,
                            ' so the discount text is converted even when hdnDiscount is set.
                            If hdnDiscount.Value = "" And Convert.ToDecimal(sdiscount) > 0 Then
                                RunScript("ShowError('Warning','Discount is not allowed in this receipt #')", False)
                                CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox).Focus()
                                Exit Sub
                            End If
                            ' A row is kept when its paid or write-off value is non-zero. In this
                            ' path a row with both at zero does not get skipped: it ends the save
                            ' with the message at 145.
                            If Not (Val(spaid) = 0 And Val(sWriteoff) = 0) Then
                                ' The total claimed against the bill is paid + discount +
                                ' write-off + rejected + extra. For example, 300 + 50 + 0 + 20 + 0
                                ' = 370, and against an amount due of 350 in column 7 the save
                                ' stops.
                                dRowAmount = Convert.ToDecimal(spaid) + Convert.ToDecimal(sdiscount) + Convert.ToDecimal(sWriteoff) + Convert.ToDecimal(sRejected) + Convert.ToDecimal(sextraAmount)
                                ' Grid column 7 is compared as the amount due, so its rendered
                                ' text must parse as a decimal.
                                If Convert.ToDecimal(dRowAmount) > Convert.ToDecimal(grdBatch.Rows(iRowCount).Cells(7).Text) Then
                                    RunScript("ShowError('Warning','Billed amount cannot greater than <br> amount due')", False)
                                    Exit Sub
                                End If
                                ' Only the paid part of each accepted row is summed. After the
                                ' loop, this total is checked against the collected amount.
                                dPaidTotal = dPaidTotal + Convert.ToDecimal(spaid)
                                ' Grid column 3 must convert as a dd/MM/yyyy date into BillDate. A
                                ' False result stops the save before the row is added.
                                If Not objGen.ConvertToDate(grdBatch.Rows(iRowCount).Cells(3).Text, objRec.BillDate, "dd/MM/yyyy") Then
                                    RunScript("ShowError('Warning','Date conversion failed')", False)
                                    Exit Sub
                                End If

                                ' GridView renders an empty bound cell as "&nbsp;", so that text
                                ' is turned into an empty string. The same mapping is used for
                                ' columns 4 and 5 and for the row's hidden OU code.
                                objRec.BillNo = IIf(grdBatch.Rows(iRowCount).Cells(2).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(2).Text)
                                ' DataKeys values are read by position: 0 gives Modules, 1 the
                                ' bill serial, 2 IPNo and 3 the counter code. The order must match
                                ' the grid's DataKeyNames.
                                objRec.BillSLNO = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                objRec.CancelStatus = "N"
                                objRec.ClaimNo = IIf(grdBatch.Rows(iRowCount).Cells(5).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(5).Text)
                                objRec.CounterCode = grdBatch.DataKeys(iRowCount).Values(3).ToString
                                objRec.EnterDate = Date.Now
                                objRec.IPNo = grdBatch.DataKeys(iRowCount).Values(2).ToString
                                objRec.Modules = grdBatch.DataKeys(iRowCount).Values(0).ToString
                                ' The row's hospital code comes from session HO_CODE, while the
                                ' write-off lookups below and the receipt headers use hdnmhcode.
                                objRec.MultiHospitalCode = Session("HO_CODE")
                                objRec.UserCode = Session("UserCode")
                                ' hdndecimal.Value is passed as the Format pattern. For example, "
                                ' 250.5 " is trimmed, Val gives 250.5, and the pattern "0.00"
                                ' yields "250.50".
                                objRec.NetAmount = Format(Val(spaid.Trim), hdndecimal.Value)
                                objRec.TDSAmount = Format(Convert.ToDecimal(Val(sTdsAmount.Trim)), hdndecimal.Value)
                                ' One hidden TDS percentage is applied to every row of the
                                ' receipt. Only the TDS amount comes from the row itself.
                                objRec.TDSPerc = Format(Convert.ToDecimal(Val(hdnTDSPerc.Value.Trim)), hdndecimal.Value)
                                objRec.PatientName = sPatient
                                objRec.PatientNo = IIf(grdBatch.Rows(iRowCount).Cells(4).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(4).Text)
                                objRec.ReciepNo = txtRecNo.Text.Trim
                                objRec.Oucode = IIf(CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value = "&nbsp;", "", CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value)
                                ' The receipt date comes from the label showing the existing
                                ' receipt's date. Unlike the bill date, this conversion's result
                                ' is not checked.
                                objGen.ConvertToDate(divLbl_RecDate.InnerText, objRec.RecieptDate, "dd/MM/yyyy")

                                ' hdnRecSlNo ties each detail row to the existing receipt's
                                ' serial. The same value fed receiptorder at 44.
                                objRec.RecieptSlno = hdnRecSlNo.Value
                                ' Blank rejected text is stored as zero instead of being passed to
                                ' Format.
                                If sRejected.Trim.Length <> 0 Then
                                    objRec.RejectedAmount = Format(Val(sRejected), hdndecimal.Value)
                                Else
                                    objRec.RejectedAmount = 0.0
                                End If
                                objRec.Discount = Format(Val(sdiscount), hdndecimal.Value)
                                objRec.ExtraAmount = Format(Val(sextraAmount), hdndecimal.Value)
                                objRec.WriteOff = Format(Val(sWriteoff), hdndecimal.Value)

                                Dim sWriteoffAuthority As String = ""
                                ' A result of "Y" from GetHospitalHOC turns on write-off limit
                                ' checks. It is fetched again for each row.
                                sWriteoffAuthority = objInsbll.GetHospitalHOC()
                                If sWriteoffAuthority = "Y" Then
                                    Dim objMenuBll As New MenuBLL
                                    Dim dtQuery As DataTable
                                    Dim fRows As DataRow()

                                    ' The user's menu data is loaded for the hospital in
                                    ' hdnmhcode. A WRITEOFF_LIMIT entry in it exempts the user
                                    ' from the limit below.
                                    dtQuery = objMenuBll.GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")

                                    ' DataTable.Select filters the menu rows on CMENU_UNIQUEID. An
                                    ' empty result means the user lacks that entry and the
                                    ' hospital limit applies.
                                    fRows = dtQuery.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'")

                                    If fRows.Length = 0 Then
                                        Dim objHosBll As New HospitalBLL
                                        ' The limit is taken from the first row's MHN_WRTOFFLIMIT.
                                        ' When no row comes back, no limit is checked.
                                        Dim dtHosAmount As DataTable = objHosBll.GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                                        If dtHosAmount.Rows.Count > 0 Then
                                            ' The limit is held as Object, so the comparisons
                                            ' below are late-bound against the stored column
                                            ' value.
                                            Dim dWriteOffLimit As Object = dtHosAmount.Rows(0)("MHN_WRTOFFLIMIT")

                                            ' In this path the TDS amount is also held to the
                                            ' write-off limit. For example, with a limit of 500, a
                                            ' TDS of 600 stops the save.
                                            If Val(sTdsAmount) > dWriteOffLimit Then
                                                RunScript("ShowError('Warning','WriteOff exceeded')", False)
                                                Exit Sub
                                            End If
                                            ' Discount, extra and write-off are each compared with
                                            ' the limit on their own, and their sum is not
                                            ' checked. With a limit of 500, a discount of 300 and
                                            ' a write-off of 300 both pass.
                                            If objRec.Discount > dWriteOffLimit Then
                                                RunScript("ShowError('Warning','WriteOff exceeded')", False)
                                                CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox).Focus()
                                                Exit Sub
                                            End If
                                            If objRec.ExtraAmount > dWriteOffLimit Then
                                                RunScript("ShowError('Warning','WriteOff exceeded')", False)
                                                CType(grdBatch.Rows(iRowCount).FindControl("txtExtra"), TextBox).Focus()
                                                Exit Sub
                                            End If
                                            If objRec.WriteOff > dWriteOffLimit Then
                                                RunScript("ShowError('Warning','WriteOff exceeded')", False)
                                                CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox).Focus()
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                                objRec.Remarks = sRemarks
                                ' A row enters the list only after every check on it has passed.
                                ' An early exit on a later row still discards the whole list.
                                lst.Add(objRec)

                            Else
                                RunScript("ShowError('Warning','Enter paid / writeoff amount')", False)
                                CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox).Focus()
                                Exit Sub
                            End If
                        Next

                        ' The paid total of all rows must not exceed the collected amount in
                        ' divLbl_TotalColl. For example, rows paying 600 and 500 against 1000
                        ' collected are refused.
                        If Convert.ToDecimal(divLbl_TotalColl.Text) < Convert.ToDecimal(dPaidTotal) Then
                            RunScript("ShowError('Warning','Paid amount cannot greater than collected amount ')", False)
                            Exit Sub
                        End If

                        ' hdnTTotal is added to this batch's paid total before the comparison. For
                        ' example, hdnTTotal 600 plus a batch total of 500 gives 1100, which
                        ' exceeds 1000 collected, so the save stops even though 500 alone would
                        ' pass.
                        If Convert.ToDecimal(hdnTTotal.Value) + Convert.ToDecimal(dPaidTotal) > Convert.ToDecimal(divLbl_TotalColl.Text) Then
                            RunScript("ShowError('Warning','Total amount cannot greater than collected amount ')", False)
                            Exit Sub
                        End If

                        objInsDTO.ReceiptItemsList = lst
                        ' Only detail rows are inserted, with an empty second argument. The other
                        ' detail insert passes "T".
                        CollectionResponse = objInsbll.InsertAllRecieptDetails(objInsDTO, "")

                        If CollectionResponse = True Then
                            RunScript("ShowSuccess();", False)
                            ' On success the bill list is reloaded for the hidden date range and
                            ' this receipt, and the bill search is re-run so the grid reflects the
                            ' stored rows.
                            BillList(hdnRFDate.Value, hdnRTDate.Value, txtRecNo.Text)
                            btnSearchBill_Click(sender, e)
                        Else
                            RunScript("ShowError('Warning','Error occured cannot save')", False)
                        End If
                    End If
                Else
                    ' With no receipt number, a new receipt is created whose rows carry discounts
                    ' or write-offs. Its header totals come from hidden fields filled elsewhere.
                    objDto.MultiHospitalCode = hdnmhcode.Value
                    objInsDTO.ReceiptItemsList = lst
                    ' GenerateReceiptNo is called here, before any row is checked. Its value
                    ' becomes both the header number and each row's ReciepNo.
                    hdnRecNo.Value = objInsbll.GenerateReceiptNo(objDto)
                    collection.RecieptNo = hdnRecNo.Value
                    collection.FinYear = objInsbll.GetFinantialYear
                    collection.CounterCode = hdnCounterCode.Value
                    collection.MultiHospitalCode = hdnmhcode.Value
                    collection.UserCode = Session("UserCode")
                    collection.DiscountAuthority = hdnDisAuthority.Value
                    ' FormatNumber uses the digit count in hdn_decimal with grouping off
                    ' (TriState.False). For example, 1234.5 with 2 digits gives "1234.50" with no
                    ' thousands separator.
                    collection.Discount = FormatNumber(hidTotDiscount.Value, CInt(hdn_decimal.Value), , , TriState.False)
                    collection.PendingAmt = FormatNumber(hidTotPending.Value, CInt(hdn_decimal.Value), , , TriState.False)
                    ' This header is dated with the current server time, unlike the with-bills
                    ' path, which takes a user-entered date.
                    collection.receiptDate = Date.Now
                    collection.CustomerCode = hdnCustomerCode.Value.Trim

                    If grdBatch.Rows.Count > 0 Then
                        ' Sums the kept rows' write-offs into the header's DisputAmount. It starts
                        ' at the Decimal default of zero.
                        Dim dDisputedAmount As Decimal

                        iReceiptOrder = objInsbll.receiptorder(hdnRecSlNo.Value)
                        For iRowCount = 0 To grdBatch.Rows.Count - 1
                            objRec = New ReceiptDetailsDto
                            Dim txtpaid1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtPaid"), TextBox)
                            Dim txtreject1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtReject"), TextBox)
                            Dim txtRemarks1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtRemarks"), TextBox)
                            Dim txtpdiscount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox)
                            Dim txtpwriteoff1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox)
                            Dim txtpextraamount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtExtra"), TextBox)
                            Dim lblpatientname As Label = CType(grdBatch.Rows(iRowCount).FindControl("lblPatientname"), Label)
                            Dim txtTds1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtTDS"), TextBox)
                            ' Here a row qualifies only by a non-zero discount or write-off. A
                            ' paid amount alone does not count, and rows with both at zero add to
                            ' iEmptyRows.
                            If Not (Val(txtpdiscount1.Text) = 0 And Val(txtpwriteoff1.Text) = 0) Then

                                ' The base is used as-is for index 0 and incremented only for kept
                                ' rows at later indexes. With base 10, keeping rows 0 and 2 gives
                                ' 10 and 11, and keeping rows 1 and 2 gives 11 and 12.
                                If iRowCount = 0 Then
                                Else
                                    iReceiptOrder = iReceiptOrder + 1
                                End If
                                objRec.Order = iReceiptOrder
                                ' Only discount plus write-off is held against column 7. For
                                ' example, 40 + 80 = 120 against 100 pending stops the save and
                                ' focuses the discount box.
                                dRowAmount = Convert.ToDecimal(txtpdiscount1.Text) + Convert.ToDecimal(txtpwriteoff1.Text)
                                If Convert.ToDecimal(dRowAmount) > Convert.ToDecimal(grdBatch.Rows(iRowCount).Cells(7).Text) Then
                                    RunScript("ShowError('Warning','Collected amount cannot be greater than  <br> pending amount ')", False)
                                    grdBatch.Rows(iRowCount).FindControl("txtDiscount").Focus()
                                    Exit Sub
                                Else
                                    dPaidTotal = dPaidTotal + Convert.ToDecimal(txtpaid1.Text)
                                    ' The write-off of each kept row is added to the header's
                                    ' disputed amount. A row that fails a later check ends the
                                    ' whole save anyway.
                                    dDisputedAmount = dDisputedAmount + Convert.ToDecimal(txtpwriteoff1.Text)
                                    If Not objGen.ConvertToDate(grdBatch.Rows(iRowCount).Cells(3).Text, objRec.BillDate, "dd/MM/yyyy") Then
                                        RunScript("ShowError('Warning','Date conversion failed')", False)
                                        Exit Sub
                                    End If
                                    ' A positive discount without hdnDiscount needs both a
                                    ' discount category and an authority, each in its visible and
                                    ' hidden fields. Both messages focus the authority control.
                                    If hdnDiscount.Value = "" And Convert.ToDecimal(txtpdiscount1.Text) > 0 Then
                                        If divLbl_DisCategory.Value = "" Or hdnDiscCategory.Value = "" Then
                                            RunScript("ShowError('Warning','Choose discount Category')", False)
                                            divLbl_DisAuthority.Focus()
                                            Exit Sub
                                        End If
                                        If divLbl_DisAuthority.Value = "" Or hdnDisAuthority.Value = "" Then
                                            RunScript("ShowError('Warning','Choose discount Authority')", False)
                                            divLbl_DisAuthority.Focus()
                                            Exit Sub
                                        End If
                                    End If

                                    objRec.BillNo = IIf(grdBatch.Rows(iRowCount).Cells(2).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(2).Text)
                                    objRec.BillSLNO = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    ' hdnbillno ends up holding the bill serial of the last kept
                                    ' row.
                                    hdnbillno.Value = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    objRec.CancelStatus = "N"
                                    objRec.ClaimNo = IIf(grdBatch.Rows(iRowCount).Cells(5).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(5).Text)
                                    ' With chkWithbills checked, every row takes the counter
                                    ' chosen on the page. Otherwise each row keeps its own counter
                                    ' from DataKeys position 3.
                                    If chkWithbills.Checked Then
                                        objRec.CounterCode = hdnCounterCode.Value
                                    Else
                                        objRec.CounterCode = grdBatch.DataKeys(iRowCount).Values(3).ToString
                                    End If
                                    objRec.EnterDate = Date.Now
                                    objRec.UserCode = Session("UserCode")
                                    objRec.IPNo = grdBatch.DataKeys(iRowCount).Values(2).ToString
                                    objRec.Modules = grdBatch.DataKeys(iRowCount).Values(0).ToString
                                    objRec.MultiHospitalCode = Session("HO_CODE")
                                    objRec.NetAmount = Format(Val(txtpaid1.Text.Trim), hdndecimal.Value)
                                    objRec.TDSAmount = Format(Convert.ToDecimal(Val(txtTds1.Text.Trim)), hdndecimal.Value)
                                    objRec.TDSPerc = Format(Convert.ToDecimal(Val(hdnTDSPerc.Value.Trim)), hdndecimal.Value)
                                    objRec.PatientName = lblpatientname.Text
                                    objRec.PatientNo = IIf(grdBatch.Rows(iRowCount).Cells(4).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(4).Text)
                                    objRec.ReciepNo = hdnRecNo.Value.Trim
                                    objRec.Oucode = IIf(CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value = "&nbsp;", "", CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value)
                                    objRec.RecieptDate = Date.Now
                                    objRec.RecieptSlno = hdnRecSlNo.Value
                                    If txtreject1.Text.Trim.Length <> 0 Then
                                        objRec.RejectedAmount = Format(Val(txtreject1.Text), hdndecimal.Value)
                                    Else
                                        objRec.RejectedAmount = 0.0
                                    End If
                                    objRec.Discount = Format(Val(txtpdiscount1.Text), hdndecimal.Value)
                                    objRec.ExtraAmount = Format(Val(txtpextraamount1.Text), hdndecimal.Value)
                                    objRec.WriteOff = Format(Val(txtpwriteoff1.Text), hdndecimal.Value)

                                    Dim sWriteoffAuthority As String = ""
                                    sWriteoffAuthority = objInsbll.GetHospitalHOC()
                                    If sWriteoffAuthority = "Y" Then
                                        Dim objMenuBll As New MenuBLL
                                        Dim dtQuery As DataTable

                                        dtQuery = objMenuBll.GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")

                                        If dtQuery.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'").Length = 0 Then
                                            Dim objHosBll As New HospitalBLL
                                            Dim dtHosAmount As DataTable = objHosBll.GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                                            If dtHosAmount.Rows.Count > 0 Then
                                                Dim dWriteOffLimit As Object = dtHosAmount.Rows(0)("MHN_WRTOFFLIMIT")
                                                If objRec.WriteOff > dWriteOffLimit Then
                                                    RunScript("ShowError('Warning','WriteOff exceeded');", False)
                                                    txtpwriteoff1.Focus()
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    End If

                                    objRec.Remarks = txtRemarks1.Text
                                    ' PtNo comes from one hidden patient number shared by all
                                    ' rows, alongside the per-row PatientNo from column 4.
                                    objRec.PtNo = hdnPatientNo.Value.Trim
                                    lst.Add(objRec)
                                End If
                            Else
                                iEmptyRows = iEmptyRows + 1
                            End If
                        Next
                        ' When every row is empty, the save stops and focus goes to the first
                        ' row's discount box. Rows(0) exists because the grid was checked to have
                        ' rows.
                        If iEmptyRows = grdBatch.Rows.Count Then
                            RunScript("ShowError('Warning','Enter discount or writeoff amount')", False)
                            grdBatch.Rows(0).FindControl("txtDiscount").Focus()
                            Exit Sub
                        End If
                        ' The disputed amount is the write-off sum of the kept rows, formatted
                        ' like the other header totals. The path at 626 takes it from
                        ' hidTotWriteOff instead.
                        collection.DisputAmount = FormatNumber(dDisputedAmount, CInt(hdn_decimal.Value), , , TriState.False)

                        ' The header and its rows are stored together in one call, with "T" as the
                        ' third argument.
                        CollectionResponse = objInsbll.InsertAllReciept(collection, objInsDTO, "T", Nothing)

                        If CollectionResponse = True Then
                            objGen.RunScript(Me, "ShowSuccess();", False)
                            BillList(txtRFDate.Text, txtRTDate.Text, hdnRecNo.Value)
                            btnSearchBill_Click(sender, e)
                        Else
                            RunScript("ShowError('Warning','Error occured cannot save')", False)
                        End If
                    End If
                    ' Runs the client validation() script once this path finishes without an early
                    ' exit.
                    RunScript("validation();", False)
                End If
            Else
                ' Points hidgrdid at the first row's paid textbox by its client-ID pattern.
                hidgrdid.Value = "grdBatch_txtPaid_0"
                collection.DiscountAuthority = hdnDisAuthority.Value
                collection.DicountCategory = hdnDiscCategory.Value
                ' With bills checked, a new receipt header is built from the payment fields, and
                ' the rows are inserted with it at 589.
                If chkWithbills.Checked = True Then
                    objDto.MultiHospitalCode = hdnmhcode.Value
                    hdnRecNo.Value = objInsbll.GenerateReceiptNo(objDto)
                    collection.RecieptNo = hdnRecNo.Value
                    ' The user-entered receipt date must convert as dd/MM/yyyy. On failure the box
                    ' is cleared and focused.
                    If Not objGen.ConvertToDate(txtRecDate.Value, collection.receiptDate, "dd/MM/yyyy") Then
                        RunScript("ShowError('Warning','Enter valid receipt date')", False)
                        txtRecDate.Value = ""
                        txtRecDate.Focus()
                        Exit Sub

                    End If
                    ' A counter must be chosen, because with-bills rows take their counter code
                    ' from hdnCounterCode.
                    If hdnCounterCode.Value = "" Then

                        RunScript("ShowError('Warning','Select any counter')", False)
                        Exit Sub
                    End If
                    collection.CustomerCode = hdnCustomerCode.Value

                    Dim dPaidSum As Double = 0
                    Dim txtpaid As TextBox
                    For iRowCount = 0 To grdBatch.Rows.Count - 1
                        txtpaid = CType(grdBatch.Rows(iRowCount).FindControl("txtPaid"), TextBox)
                        ' All grid rows' paid values are summed here, including rows that the
                        ' later loop will skip. A blank paid box throws and goes to the Catch
                        ' block.
                        dPaidSum = dPaidSum + Convert.ToDecimal(txtpaid.Text)
                    Next
                    ' A blank receipt total is treated as zero before the comparison.
                    If hdntotalamt.Value = "" Then
                        hdntotalamt.Value = "0"
                    End If

                    ' The receipt total must match the grid's paid sum exactly. For example, a
                    ' total of 1000 passes with rows of 600 and 400, but rows of 600 and 300 give
                    ' "not tally".
                    If Convert.ToDecimal(hdntotalamt.Value) <> Convert.ToDecimal(dPaidSum) Then
                        RunScript("ShowError('Warning','Receipt amount and collection amount not tally')", False)
                        Exit Sub
                    End If

                    ' Each blank payment-mode box counts as zero, and each non-blank box must
                    ' parse as a decimal.
                    If txtCash.Text.Trim.Length = 0 Then
                        dCashAmount = 0
                    Else
                        dCashAmount = Convert.ToDecimal(txtCash.Text)
                    End If
                    If txtCredit.Text.Trim.Length = 0 Then
                        dCreditAmount = 0
                    Else
                        dCreditAmount = Convert.ToDecimal(txtCredit.Text)
                    End If
                    If txtDD.Text.Trim.Length = 0 Then
                        dDDAmount = 0
                    Else
                        dDDAmount = Convert.ToDecimal(txtDD.Text)
                    End If
                    If txtCheque.Text.Trim.Length = 0 Then
                        dChequeAmount = 0
                    Else
                        dChequeAmount = Convert.ToDecimal(txtCheque.Text)
                    End If
                    If txtTransfer.Text.Trim.Length = 0 Then

                        dTransferAmount = 0
                    Else
                        dTransferAmount = Convert.ToDecimal(txtTransfer.Text)
                    End If

                    ' The five payment amounts go through Validation. A False result ends the save
                    ' with nothing stored.
                    If Not Validation(dCashAmount, dChequeAmount, dDDAmount, dCreditAmount, dTransferAmount) Then Exit Sub

                    collection.Cash = dCashAmount
                    collection.Cheque = dChequeAmount
                    collection.DD = dDDAmount
                    collection.CreditCard = dCreditAmount
                    collection.NEFTTransfer = dTransferAmount

                    ' The cheque/DD date is optional. When present it must convert, and only then
                    ' is the cheque number stored.
                    If txtChequeDate.Text <> "" Then
                        If Not objGen.ConvertToDate(txtChequeDate.Text, collection.ChequeOrDdDate, "dd/MM/yyyy") Then
                            RunScript("ShowError('Warning','Enter valid cheque/dd date')", False)
                            txtChequeDate.Text = ""
                            txtChequeDate.Focus()
                            Exit Sub
                        End If
                        collection.ChequeOrDdNo = txtChequeNo.Text
                    End If
                    ' AndAlso skips CDbl on a blank credit box. For a card payment, txtChequeDate
                    ' holds the card's expiry, which must convert and must not be earlier than
                    ' Date.Now.
                    If txtCredit.Text <> "" AndAlso CDbl(txtCredit.Text) > 0 Then
                        If Not objGen.ConvertToDate(txtChequeDate.Text, collection.ChequeOrDdDate, "dd/MM/yyyy") Then
                            RunScript("ShowError('Warning','Enter valid expiry date')", False)
                            txtChequeDate.Text = ""
                            txtChequeDate.Focus()
                            Exit Sub
                        Else

                            If collection.ChequeOrDdDate < Date.Now Then
                                RunScript("ShowError('Warning','Credit card expired')", False)
                                txtChequeDate.Focus()
                                Exit Sub
                            End If
                        End If
                        ' The card number shares ChequeOrDdNo with the cheque fields, so a card
                        ' entry overwrites a cheque number set just above.
                        collection.ChequeOrDdNo = txtChequeNo.Text
                    End If
                    ' A cheque or DD amount sets the bank-payment code from
                    ' GetbankpaymentCredit_DD with type "D". A bank-payment selection at 433
                    ' replaces both.
                    If dChequeAmount > 0 Or dDDAmount > 0 Then
                        collection.Bp_code = objInsbll.GetbankpaymentCredit_DD()
                        collection.ins_Banktranstype = "D"
                    End If
                    ' txtAccNo feeds both AccountNo and CreditCardName.
                    collection.AccountNo = txtAccNo.Text
                    ' Each single quote is doubled, the form a SQL string literal expects. The
                    ' same is done for NeftBank.
                    collection.Bank = txtBank.Text.Replace("'", "''")
                    collection.CreditCardName = txtAccNo.Text

                    If txtTransferDate.Text <> "" Then
                        ' The NEFT date is optional but must convert when given. The box is
                        ' cleared before the message is shown.
                        If Not objGen.ConvertToDate(txtTransferDate.Text, collection.NeftDate, "dd/MM/yyyy") Then
                            txtTransferDate.Text = ""
                            RunScript("ShowError('Warning','Enter valid neft date')", False)
                            txtTransferDate.Focus()
                            Exit Sub
                        End If
                    End If
                    collection.NeftRefNo = txtRefNo.Text
                    collection.NeftBank = txtBank.Text.Replace("'", "''")
                    ' HospitalBank is assigned in sequence, and the last assignment wins: the
                    ' ddlBanks choice, then again when a bank-payment code is chosen, then the
                    ' swipe machine's bank.
                    If ddlBanks.SelectedIndex > 0 Then
                        collection.HospitalBank = ddlBanks.SelectedItem.Value
                    End If
                    If ddl_bankpayment.SelectedIndex > 0 Then
                        collection.Bp_code = ddl_bankpayment.SelectedValue
                        collection.ins_Banktranstype = "B"
                        collection.HospitalBank = ddlBanks.SelectedItem.Value
                    End If

                    If ddlSwipe.SelectedIndex > 0 Then
                        ' The swipe value is read as "bank,code". For example, "B1,S7" gives
                        ' HospitalBank B1 and swipe code S7, and an empty part is stored as an
                        ' empty string.
                        Dim arrString() As String = ddlSwipe.SelectedValue.Split(",")
                        If arrString.Length > 0 Then
                            If arrString(1) <> "" Then
                                collection.creditCardswipe_code = arrString(1)
                            Else
                                collection.creditCardswipe_code = ""
                            End If

                            If arrString(0) <> "" Then
                                collection.HospitalBank = arrString(0)
                            Else
                                collection.HospitalBank = ""
                            End If
                        End If
                    End If


                    ' These header fields complete the with-bills receipt. It is stored with its
                    ' rows at 589, once they have passed their checks.
                    collection.FinYear = objInsbll.GetFinantialYear
                    collection.CounterCode = hdnCounterCode.Value
                    collection.MultiHospitalCode = hdnmhcode.Value
                    collection.UserCode = Session("UserCode")
                    ' The receipt is stored below together with its rows, once they have passed their
                    ' checks; until then it has no serial, and its rows are numbered from the first.
                    hdnRecSlNo.Value = ""
                Else
                    ' Without bills, the rows are appended to the receipt whose number the user
                    ' entered.
                    hdnRecNo.Value = txtRecNo.Text
                End If

                ' A receipt number, generated or entered, leads to the paid-row path. A blank one
                ' leads to the discount/write-off receipt at 616.
                If hdnRecNo.Value.Trim.Length > 0 Then
                    If grdBatch.Rows.Count > 0 Then
                        ' In the with-bills path hdnRecSlNo was just cleared, so the base order
                        ' comes from receiptorder with an empty serial.
                        iReceiptOrder = objInsbll.receiptorder(hdnRecSlNo.Value)
                        For iRowCount = 0 To grdBatch.Rows.Count - 1
                            objRec = New ReceiptDetailsDto
                            Dim txtpaid1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtPaid"), TextBox)
                            Dim txtreject1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtReject"), TextBox)
                            Dim txtRemarks1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtRemarks"), TextBox)
                            Dim txtpdiscount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox)
                            Dim txtpwriteoff1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox)
                            Dim txtpextraamount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtExtra"), TextBox)
                            Dim lblpatientname As Label = CType(grdBatch.Rows(iRowCount).FindControl("lblPatientname"), Label)
                            Dim txtTds1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtTDS"), TextBox)
                            ' The no-discount rule is checked for every row, including rows that
                            ' will be skipped as empty.
                            If hdnDiscount.Value = "" And Convert.ToDecimal(txtpdiscount1.Text) > 0 Then
                                RunScript("ShowError('Warning','Discount is not allowed in this receipt #')", False)
                                txtpdiscount1.Focus()
                                Exit Sub
                            End If
                            ' A row qualifies by a non-zero paid or write-off value. Rows with
                            ' both at zero add to iEmptyRows.
                            If Not (Val(txtpaid1.Text) = 0 And Val(txtpwriteoff1.Text) = 0) Then

                                If iRowCount = 0 Then
                                Else
                                    iReceiptOrder = iReceiptOrder + 1
                                End If
                                objRec.Order = iReceiptOrder
                                ' This path's due check leaves out the extra amount. For example,
                                ' 200 paid + 0 discount + 50 write-off + 0 rejected = 250 against
                                ' 240 due stops the save, and blank rejected text throws here.
                                dRowAmount = Convert.ToDecimal(txtpaid1.Text) + Convert.ToDecimal(txtpdiscount1.Text) + Convert.ToDecimal(txtpwriteoff1.Text) + Convert.ToDecimal(txtreject1.Text)
                                If Convert.ToDecimal(dRowAmount) > Convert.ToDecimal(grdBatch.Rows(iRowCount).Cells(7).Text) Then
                                    RunScript("ShowError('Warning','Billed amount cannot greater than <br> amount due')", False)
                                    Exit Sub
                                Else
                                    dPaidTotal = dPaidTotal + Convert.ToDecimal(txtpaid1.Text)
                                    If Not objGen.ConvertToDate(grdBatch.Rows(iRowCount).Cells(3).Text, objRec.BillDate, "dd/MM/yyyy") Then
                                        RunScript("ShowError('Warning','Date conversion failed')", False)
                                        Exit Sub
                                    End If

                                    objRec.BillNo = IIf(grdBatch.Rows(iRowCount).Cells(2).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(2).Text)
                                    objRec.BillSLNO = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    hdnbillno.Value = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    objRec.CancelStatus = "N"
                                    objRec.ClaimNo = IIf(grdBatch.Rows(iRowCount).Cells(5).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(5).Text)
                                    If chkWithbills.Checked Then
                                        objRec.CounterCode = hdnCounterCode.Value
                                    Else
                                        objRec.CounterCode = grdBatch.DataKeys(iRowCount).Values(3).ToString
                                    End If
                                    objRec.EnterDate = Date.Now
                                    objRec.UserCode = Session("UserCode")
                                    objRec.IPNo = grdBatch.DataKeys(iRowCount).Values(2).ToString
                                    objRec.Modules = grdBatch.DataKeys(iRowCount).Values(0).ToString
                                    objRec.MultiHospitalCode = Session("HO_CODE")
                                    objRec.NetAmount = Format(Val(txtpaid1.Text.Trim), hdndecimal.Value)
                                    objRec.TDSAmount = Format(Convert.ToDecimal(Val(txtTds1.Text.Trim)), hdndecimal.Value)
                                    objRec.TDSPerc = Format(Convert.ToDecimal(Val(hdnTDSPerc.Value.Trim)), hdndecimal.Value)
                                    objRec.PatientName = lblpatientname.Text
                                    objRec.PatientNo = IIf(grdBatch.Rows(iRowCount).Cells(4).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(4).Text)
                                    objRec.ReciepNo = hdnRecNo.Value.Trim
                                    objRec.Oucode = IIf(CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value = "&nbsp;", "", CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value)
                                    ' With bills, the receipt date is the one the user typed.
                                    ' Otherwise it is the date label of the existing receipt.
                                    If chkWithbills.Checked Then
                                        objGen.ConvertToDate(txtRecDate.Value, objRec.RecieptDate, "dd/MM/yyyy")
                                    Else
                                        objGen.ConvertToDate(divLbl_RecDate.InnerText, objRec.RecieptDate, "dd/MM/yyyy")
                                    End If
                                    ' In the with-bills path this serial is empty, so the insert
                                    ' at 589 has to link the rows to the new header.
                                    objRec.RecieptSlno = hdnRecSlNo.Value
                                    If txtreject1.Text.Trim.Length <> 0 Then
                                        objRec.RejectedAmount = Format(Val(txtreject1.Text), hdndecimal.Value)
                                    Else
                                        objRec.RejectedAmount = 0.0
                                    End If
                                    objRec.Discount = Format(Val(txtpdiscount1.Text), hdndecimal.Value)
                                    objRec.ExtraAmount = Format(Val(txtpextraamount1.Text), hdndecimal.Value)
                                    objRec.WriteOff = Format(Val(txtpwriteoff1.Text), hdndecimal.Value)

                                    Dim sWriteoffAuthority As String = ""
                                    sWriteoffAuthority = objInsbll.GetHospitalHOC()
                                    If sWriteoffAuthority = "Y" Then
                                        Dim objMenuBll As New MenuBLL
                                        Dim dtQuery As DataTable

                                        dtQuery = objMenuBll.GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")

                                        If dtQuery.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'").Length = 0 Then
                                            Dim objHosBll As New HospitalBLL
                                            Dim dtHosAmount As DataTable = objHosBll.GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                                            If dtHosAmount.Rows.Count > 0 Then
                                                Dim dWriteOffLimit As Object = dtHosAmount.Rows(0)("MHN_WRTOFFLIMIT")
                                                If objRec.WriteOff > dWriteOffLimit Then
                                                    RunScript("ShowError('Warning','WriteOff exceeded');", False)
                                                    txtpwriteoff1.Focus()
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    End If

                                    objRec.Remarks = txtRemarks1.Text
                                    objRec.PtNo = hdnPatientNo.Value.Trim
                                    lst.Add(objRec)
                                End If
                            Else
                                iEmptyRows = iEmptyRows + 1
                            End If
                        Next
                        ' When no row has a paid or write-off value, the save stops and focus goes
                        ' to the first row's paid box.
                        If iEmptyRows = grdBatch.Rows.Count Then
                            RunScript("ShowError('Warning','Enter paid amount')", False)
                            grdBatch.Rows(0).FindControl("txtPaid").Focus()
                            Exit Sub
                        End If
                        ' The collected-amount checks apply only to existing receipts. A
                        ' with-bills receipt was already held to the exact tally at 347.
                        If Not chkWithbills.Checked Then
                            If Convert.ToDecimal(divLbl_TotalColl.Text) < Convert.ToDecimal(dPaidTotal) Then
                                RunScript("ShowError('Warning','Paid amount cannot greater then collected amount ')", False)
                                Exit Sub
                            End If
                            If Convert.ToDecimal(hdnTTotal.Value) + Convert.ToDecimal(dPaidTotal) > Convert.ToDecimal(divLbl_TotalColl.Text) Then
                                RunScript("ShowError('Warning','Total amount  cannot greater than collected amount ')", False)
                                Exit Sub
                            End If
                        End If

                        objInsDTO.ReceiptItemsList = lst
                        If chkWithbills.Checked Then
                            ' On success, the serial is read back from collection.RecieptSlno
                            ' after the insert. Later saves then carry it into receiptorder and
                            ' into each row's RecieptSlno.
                            CollectionResponse = objInsbll.InsertAllReciept(collection, objInsDTO, "T", Nothing)
                            If CollectionResponse Then hdnRecSlNo.Value = collection.RecieptSlno
                        Else
                            CollectionResponse = objInsbll.InsertAllRecieptDetails(objInsDTO, "T")
                        End If

                        If CollectionResponse = True Then
                            ' An existing receipt gets the success and detail-print scripts. A new
                            ' with-bills receipt gets the print dialog instead.
                            If Not chkWithbills.Checked Then
                                objGen.RunScript(Me, "ShowSuccess();", False)
                                objGen.RunScript(Me, "ShowDetailPrint();", False)
                            Else
                                objGen.RunScript(Me, "  ShowPrintDialog();", False)
                            End If
                            BillList(txtRFDate.Text, txtRTDate.Text, hdnRecNo.Value)
                            btnSearchBill_Click(sender, e)
                            ' After a new with-bills receipt, the customer name and receipt date
                            ' move into the display labels and the search controls are disabled.
                            If chkWithbills.Checked Then
                                divLbl_CustName.Text = txtCustomer.Value
                                btnSearchDummy.Disabled = True
                                btnSearch.Enabled = False
                                lblCounter.Style("display") = "normal"
                                divLbl_RecDate.InnerText = txtRecDate.Value
                            End If
                        Else
                            RunScript("ShowError('Warning','Error occured cannot save')", False)
                        End If
                    End If
                Else
                    ' With no receipt number, a new receipt is created for discount and write-off
                    ' rows. It is dated now and its totals come from hidden fields.
                    objDto.MultiHospitalCode = hdnmhcode.Value
                    objInsDTO.ReceiptItemsList = lst
                    hdnRecNo.Value = objInsbll.GenerateReceiptNo(objDto)
                    collection.RecieptNo = hdnRecNo.Value
                    collection.FinYear = objInsbll.GetFinantialYear
                    collection.CounterCode = hdnCounterCode.Value
                    collection.MultiHospitalCode = hdnmhcode.Value
                    collection.UserCode = Session("UserCode")
                    collection.DiscountAuthority = hdnDisAuthority.Value
                    collection.Discount = FormatNumber(hidTotDiscount.Value, CInt(hdn_decimal.Value), , , TriState.False)
                    ' The disputed amount is taken from the hidden write-off total, not summed
                    ' from the rows as at 301.
                    collection.DisputAmount = FormatNumber(hidTotWriteOff.Value, CInt(hdn_decimal.Value), , , TriState.False)
                    collection.PendingAmt = FormatNumber(hidTotPending.Value, CInt(hdn_decimal.Value), , , TriState.False)
                    collection.receiptDate = Date.Now
                    collection.CustomerCode = hdnCustomerCode.Value.Trim

                    If grdBatch.Rows.Count > 0 Then
                        iReceiptOrder = objInsbll.receiptorder(hdnRecSlNo.Value)
                        For iRowCount = 0 To grdBatch.Rows.Count - 1
                            objRec = New ReceiptDetailsDto
                            Dim txtpaid1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtPaid"), TextBox)
                            Dim txtreject1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtReject"), TextBox)
                            Dim txtRemarks1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtRemarks"), TextBox)
                            Dim txtpdiscount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtDiscount"), TextBox)
                            Dim txtpwriteoff1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtWriteOff"), TextBox)
                            Dim txtpextraamount1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtExtra"), TextBox)
                            Dim lblpatientname As Label = CType(grdBatch.Rows(iRowCount).FindControl("lblPatientname"), Label)
                            Dim txtTds1 As TextBox = CType(grdBatch.Rows(iRowCount).FindControl("txtTDS"), TextBox)
                            ' Rows qualify by discount or write-off, as at 201. The order
                            ' numbering follows the same kept-row rule.
                            If Not (Val(txtpdiscount1.Text) = 0 And Val(txtpwriteoff1.Text) = 0) Then

                                If iRowCount = 0 Then
                                Else
                                    iReceiptOrder = iReceiptOrder + 1
                                End If
                                objRec.Order = iReceiptOrder
                                dRowAmount = Convert.ToDecimal(txtpdiscount1.Text) + Convert.ToDecimal(txtpwriteoff1.Text)
                                If Convert.ToDecimal(dRowAmount) > Convert.ToDecimal(grdBatch.Rows(iRowCount).Cells(7).Text) Then
                                    RunScript("ShowError('Warning','Collected amount cannot be greater than  <br> pending amount ')", False)
                                    grdBatch.Rows(iRowCount).FindControl("txtDiscount").Focus()
                                    Exit Sub
                                Else
                                    dPaidTotal = dPaidTotal + Convert.ToDecimal(txtpaid1.Text)
                                    If Not objGen.ConvertToDate(grdBatch.Rows(iRowCount).Cells(3).Text, objRec.BillDate, "dd/MM/yyyy") Then
                                        RunScript("ShowError('Warning','Date conversion failed')", False)
                                        Exit Sub
                                    End If
                                    ' In this path only hdnDiscount is checked before a discount
                                    ' is allowed, and the message asks for the discount authority.
                                    If hdnDiscount.Value = "" And Convert.ToDecimal(txtpdiscount1.Text) > 0 Then
                                        RunScript("ShowError('Warning','Choose discount authority')", False)
                                        divLbl_DisAuthority.Focus()
                                        Exit Sub
                                    End If

                                    objRec.BillNo = IIf(grdBatch.Rows(iRowCount).Cells(2).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(2).Text)
                                    objRec.BillSLNO = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    hdnbillno.Value = grdBatch.DataKeys(iRowCount).Values(1).ToString
                                    objRec.CancelStatus = "N"
                                    objRec.ClaimNo = IIf(grdBatch.Rows(iRowCount).Cells(5).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(5).Text)
                                    If chkWithbills.Checked Then
                                        objRec.CounterCode = hdnCounterCode.Value
                                    Else
                                        objRec.CounterCode = grdBatch.DataKeys(iRowCount).Values(3).ToString
                                    End If
                                    objRec.EnterDate = Date.Now
                                    objRec.UserCode = Session("UserCode")
                                    objRec.IPNo = grdBatch.DataKeys(iRowCount).Values(2).ToString
                                    objRec.Modules = grdBatch.DataKeys(iRowCount).Values(0).ToString
                                    objRec.MultiHospitalCode = Session("HO_CODE")
                                    objRec.NetAmount = Format(Val(txtpaid1.Text.Trim), hdndecimal.Value)
                                    objRec.TDSAmount = Format(Convert.ToDecimal(Val(txtTds1.Text.Trim)), hdndecimal.Value)
                                    objRec.TDSPerc = Format(Convert.ToDecimal(Val(hdnTDSPerc.Value.Trim)), hdndecimal.Value)
                                    objRec.PatientName = lblpatientname.Text
                                    objRec.PatientNo = IIf(grdBatch.Rows(iRowCount).Cells(4).Text = "&nbsp;", "", grdBatch.Rows(iRowCount).Cells(4).Text)
                                    objRec.ReciepNo = hdnRecNo.Value.Trim
                                    objRec.Oucode = IIf(CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value = "&nbsp;", "", CType(grdBatch.Rows(iRowCount).FindControl("hdnoucode"), HiddenField).Value)
                                    objRec.RecieptDate = Date.Now
                                    objRec.RecieptSlno = hdnRecSlNo.Value
                                    If txtreject1.Text.Trim.Length <> 0 Then
                                        objRec.RejectedAmount = Format(Val(txtreject1.Text), hdndecimal.Value)
                                    Else
                                        objRec.RejectedAmount = 0.0
                                    End If
                                    objRec.Discount = Format(Val(txtpdiscount1.Text), hdndecimal.Value)
                                    objRec.ExtraAmount = Format(Val(txtpextraamount1.Text), hdndecimal.Value)
                                    objRec.WriteOff = Format(Val(txtpwriteoff1.Text), hdndecimal.Value)

                                    Dim sWriteoffAuthority As String = ""
                                    sWriteoffAuthority = objInsbll.GetHospitalHOC()
                                    If sWriteoffAuthority = "Y" Then
                                        Dim objMenuBll As New MenuBLL
                                        Dim dtQuery As DataTable

                                        dtQuery = objMenuBll.GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")

                                        If dtQuery.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'").Length = 0 Then
                                            Dim objHosBll As New HospitalBLL
                                            Dim dtHosAmount As DataTable = objHosBll.GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                                            If dtHosAmount.Rows.Count > 0 Then
                                                Dim dWriteOffLimit As Object = dtHosAmount.Rows(0)("MHN_WRTOFFLIMIT")
                                                If objRec.WriteOff > dWriteOffLimit Then
                                                    RunScript("ShowError('Warning','WriteOff exceeded');", False)
                                                    txtpwriteoff1.Focus()
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    End If

                                    objRec.Remarks = txtRemarks1.Text
                                    objRec.PtNo = hdnPatientNo.Value.Trim
                                    lst.Add(objRec)
                                End If
                            Else
                                iEmptyRows = iEmptyRows + 1
                            End If
                        Next
                        If iEmptyRows = grdBatch.Rows.Count Then
                            RunScript("ShowError('Warning','Enter discount or writeoff amount')", False)
                            grdBatch.Rows(0).FindControl("txtDiscount").Focus()
                            Exit Sub
                        End If

                        ' The new header and its kept rows are inserted together. Success
                        ' refreshes the bill list and re-runs the bill search.
                        CollectionResponse = objInsbll.InsertAllReciept(collection, objInsDTO, "T", Nothing)

                        If CollectionResponse = True Then
                            objGen.RunScript(Me, "ShowSuccess();", False)
                            BillList(txtRFDate.Text, txtRTDate.Text, hdnRecNo.Value)
                            btnSearchBill_Click(sender, e)
                        Else
                            RunScript("ShowError('Warning','Error occured cannot save')", False)
                        End If
                    End If
                End If
                ' Runs the client validation() script when the non-W path ends without an early
                ' exit.
                RunScript("validation();", False)

            End If
        Catch ex As Exception
            ' Any exception, including a conversion of blank or non-numeric box text, is logged
            ' with the method name, the message and the request's raw URL. The user then sees only
            ' the generic save error.
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Error occured cannot save')", False)
        End Try
    End Sub

End Class
