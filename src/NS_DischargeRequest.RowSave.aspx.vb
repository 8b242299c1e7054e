' Posts one bill row of a receipt-collection grid as a receipt detail, creates the receipt master
' first when the with-bills box is ticked, and resets or prepares the grid and search form. The
' row command reads the header payment fields and the row's text boxes, checks them against the
' amount due in cell 7 and, with bills off, against the collected total. It then writes the master
' once the row's checks have passed, saves the detail under the master's serial and refreshes the
' bill list. Row binding formats that due amount and sets which row boxes are editable, which
' decides what a user can later post. Clear and cancel return the form's controls and hidden
' fields to a fresh state.
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.SqlClient
Imports Cylaza
Imports Cylaza.Mediware
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core


Partial Public Class NS_DischargeRequest
  Inherits System.Web.UI.Page

#Region "Receipt Details"

  ''' <summary>
  ''' Handles the grid's Save command for a single row and shows every outcome through a client
  ''' script call. Each failed check shows a warning and leaves through Exit Sub, so the closing
  ''' validation() script runs only after a save attempt or the two "enter" prompts. Any exception,
  ''' such as non-numeric text in an amount box, is logged and reported as a failed save.
  ''' </summary>
  Protected Sub grdBatch_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles grdBatch.RowCommand
    Dim ObjInsBll As New InsuranceBLL
    Dim ObjReceiptDtldto As New ReceiptDetailsDto
    Dim ObjDto As New DTO
    Dim ObjCdDto As New CollectionDTO
    Dim objbll As New InsuranceBLL

    Dim resp As Boolean = False
    Dim paidamt As Double = 0.0
    Dim cash As Double
    Dim cheque As Double = 0.0
    Dim chequeddamt As Double = 0.0
    Dim creditamt As Double = 0.0
    Dim transferamt As Double = 0.0
    Try
      ' The refund button shows only for a positive collection. Val reads the blank label of a
      ' new receipt with bills as 0.
      If Val(divLbl_TotalColl.Text) > 0 Then
        RefundButton.Visible = True
      Else
        RefundButton.Visible = False
      End If


      If e.CommandName = "Save" Then
        ' CommandArgument is one-based, so row 1 maps to grid index 0; the same conversion is
        ' repeated wherever a row is read below.
        Dim positionIndex As Integer = CInt(e.CommandArgument) - 1
        hidgrdid.Value = "grdBatch_txtPaid_" & positionIndex
        ' With bills checked, a new receipt master is made ready here and stored once the row has
        ' passed its checks, and the row is posted to it. Otherwise the row joins the receipt
        ' number typed in txtRecNo.
        If chkWithbills.Checked = True Then
          ' With bills on, a new receipt number is generated here and stored in hdnRecNo, which
          ' the detail row uses later.
          ObjDto.MultiHospitalCode = hdnmhcode.Value
          hdnRecNo.Value = ObjInsBll.GenerateReceiptNo(ObjDto)
          ObjCdDto.RecieptNo = hdnRecNo.Value

          If genfun.ConvertToDate(txtRecDate.Value, ObjCdDto.receiptDate, "dd/MM/yyyy") = False Then
            RunScript("ShowError('Warning','Enter valid receipt date')", False)
            txtRecDate.Value = ""
            txtRecDate.Focus()
            Exit Sub
          End If

          If hdnCounterCode.Value = "" Then
            RunScript("ShowError('Warning','Select any counter')", False)
            Exit Sub
          End If
          ObjCdDto.CustomerCode = hdnCustomerCode.Value


          Dim grdindx As Integer
          Dim txt_paid As TextBox
          grdindx = Int32.Parse(e.CommandArgument) - 1
          txt_paid = grdBatch.Rows(grdindx).FindControl("txtPaid")

          ' A blank total is read as 0, so the comparison below cannot fail on empty text.
          If hdntotalamt.Value = "" Then
            hdntotalamt.Value = "0"
          End If


          ' The row's paid amount must equal the receipt total exactly as decimals; for example
          ' 1000 and 1000.00 tally, while 1000 against 999.50 stops the save.
          If Convert.ToDecimal(hdntotalamt.Value) <> Convert.ToDecimal(txt_paid.Text) Then
            RunScript("ShowError('Warning','Receipt amount and collection amount not tally')", False)
            Exit Sub
          End If

          ' Each payment mode left blank counts as zero; text that will not convert throws and
          ' ends in the Catch block.
          If txtCash.Text.Trim.Length = 0 Then
            cash = 0.0
          Else
            cash = Convert.ToDecimal(txtCash.Text)
          End If

          If txtCredit.Text.Trim.Length = 0 Then
            creditamt = 0.0
          Else
            creditamt = Convert.ToDecimal(txtCredit.Text)
          End If

          If txtDD.Text.Trim.Length = 0 Then
            chequeddamt = 0.0
          Else
            chequeddamt = Convert.ToDecimal(txtDD.Text)
          End If

          If txtCheque.Text.Trim.Length = 0 Then
            cheque = 0.0
          Else
            cheque = Convert.ToDecimal(txtCheque.Text)
          End If

          If txtTransfer.Text.Trim.Length = 0 Then
            transferamt = 0.0
          Else
            transferamt = Convert.ToDecimal(txtTransfer.Text)
          End If


          If Validation(cash, cheque, chequeddamt, creditamt, transferamt) = False Then
            Exit Sub
          End If
          ObjCdDto.Cash = cash
          ObjCdDto.Cheque = cheque
          ObjCdDto.DD = chequeddamt
          ObjCdDto.CreditCard = creditamt
          ObjCdDto.NEFTTransfer = transferamt
          ' The cheque date is optional; the cheque or DD number is recorded only when a valid
          ' date was entered.
          If txtChequeDate.Text <> "" Then
            If genfun.ConvertToDate(txtChequeDate.Text, ObjCdDto.ChequeOrDdDate, "dd/MM/yyyy") = False Then
              RunScript("ShowError('Warning','Enter valid cheque/dd date')", False)
              txtChequeDate.Text = ""
              txtChequeDate.Focus()
              Exit Sub
            End If
            ObjCdDto.ChequeOrDdNo = txtChequeNo.Text

          End If
          ' For a card payment, the expiry is parsed from the cheque date box, and a date earlier
          ' than the current moment is rejected as expired.
          If txtCredit.Text <> "" Then
            If genfun.ConvertToDate(txtChequeDate.Text, ObjCdDto.ChequeOrDdDate, "dd/MM/yyyy") = False Then
              RunScript("ShowError('Warning','Enter valid expiry date')", False)
              txtChequeDate.Text = ""
              txtChequeDate.Focus()
              Exit Sub
            Else
              If ObjCdDto.ChequeOrDdDate < Date.Now Then
                RunScript("ShowError('Warning','Credit card expired')", False)
                txtChequeDate.Focus()
                Exit Sub
              End If
            End If
            ObjCdDto.ChequeOrDdNo = txtChequeNo.Text
          End If
          ' Cheque or DD amounts take their bank payment code from the business layer with type
          ' "D"; a bank payment chosen in the drop-down below replaces both with its own code and
          ' type "B".
          If cheque > 0 Or chequeddamt > 0 Then
            ObjCdDto.Bp_code = objbll.GetbankpaymentCredit_DD()
            ObjCdDto.ins_Banktranstype = "D"
          End If
          ObjCdDto.AccountNo = txtAccNo.Text
          ' Single quotes are doubled before the bank name is stored, both here and for the
          ' transfer bank below.
          ObjCdDto.Bank = txtBank.Text.Replace("'", "''")
          ObjCdDto.CreditCardName = txtAccNo.Text
          If txtTransferDate.Text <> "" Then

            If genfun.ConvertToDate(txtTransferDate.Text, ObjCdDto.NeftDate, "dd/MM/yyyy") = False Then
              txtTransferDate.Text = ""
              RunScript("ShowError('Warning','Enter valid neft date')", False)
              txtTransferDate.Focus()
              Exit Sub
            End If
          End If
          ObjCdDto.NeftRefNo = txtRefNo.Text
          ObjCdDto.NeftBank = txtBank.Text.Replace("'", "''")
          ' The hospital bank comes from the bank list first, and a chosen card swipe entry
          ' overrides it.
          If ddlBanks.SelectedIndex > 0 Then
            ObjCdDto.HospitalBank = ddlBanks.SelectedItem.Value
          End If
          If ddl_bankpayment.SelectedIndex > 0 Then
            ObjCdDto.Bp_code = ddl_bankpayment.SelectedValue
            ObjCdDto.ins_Banktranstype = "B"
            ObjCdDto.HospitalBank = ddlBanks.SelectedItem.Value
          End If
          If ddlSwipe.SelectedIndex > 0 Then
            ' The swipe value holds two comma-separated parts: the first becomes the hospital bank
            ' and the second the swipe code, so "B1,S9" gives bank B1 and code S9.
            Dim data1 As String() = ddlSwipe.SelectedValue.Split(New Char() {","c})
            If data1.Length > 0 Then
              If data1(1) <> "" Then
                ObjCdDto.creditCardswipe_code = data1(1)
              Else
                ObjCdDto.creditCardswipe_code = ""
              End If
              If data1(0) <> "" Then
                ObjCdDto.HospitalBank = data1(0)
              Else
                ObjCdDto.HospitalBank = ""
              End If

            End If
          End If
          ' Financial year, counter, hospital code and user finish the master, which is inserted
          ' only after the row passes all its checks below.
          ObjCdDto.FinYear = objbll.GetFinantialYear()
          ObjCdDto.CounterCode = hdnCounterCode.Value
          ObjCdDto.MultiHospitalCode = hdnmhcode.Value
          ObjCdDto.UserCode = Session("UserCode")
        Else
          ' With bills off, the row is posted to the receipt number typed by the user; an empty
          ' number ends in the "Enter receipt #" prompt.
          hdnRecNo.Value = txtRecNo.Text
        End If

        If hdnRecNo.Value.Trim.Length > 0 Then

          Dim grdindex As Integer = Int32.Parse(e.CommandArgument) - 1
          Dim txtpaidamt As TextBox = grdBatch.Rows(grdindex).FindControl("txtPaid")
          Dim txtrejectamt As TextBox = grdBatch.Rows(grdindex).FindControl("txtReject")
          Dim txtRemarks As TextBox = grdBatch.Rows(grdindex).FindControl("txtRemarks")
          Dim txtDiscount As TextBox = grdBatch.Rows(grdindex).FindControl("txtDiscount")
          Dim txtWriteOff As TextBox = grdBatch.Rows(grdindex).FindControl("txtWriteOff")
          Dim txtExtra As TextBox = grdBatch.Rows(grdindex).FindControl("txtExtra")
          Dim Patientname As Label = grdBatch.Rows(grdindex).FindControl("lblPatientname")
          Dim txtTDS As TextBox = grdBatch.Rows(grdindex).FindControl("txtTDS")
          ' Discount is accepted only when hdnDiscount holds a value; with it empty, any discount
          ' above zero is refused.
          If hdnDiscount.Value = "" And Convert.ToDecimal(txtDiscount.Text) > 0 Then
            RunScript("ShowError('Warning','Discount is not allowed in this receipt #');", False)
            txtDiscount.Focus()
            Exit Sub
          End If

          ' A row must carry a non-zero paid or write-off amount to be posted.
          If Val(txtpaidamt.Text) <> 0 Or Val(txtWriteOff.Text) <> 0 Then

            ' Paid, discount, write-off and rejected amounts are summed and must not exceed the
            ' amount due in cell 7, formatted during row binding; for example 800 + 50 + 100 + 50
            ' = 1000 passes against a due of 1000, but 1001 fails.
            paidamt = Convert.ToDecimal(txtpaidamt.Text) + Convert.ToDecimal(txtDiscount.Text) + Convert.ToDecimal(txtWriteOff.Text) + Convert.ToDecimal(txtrejectamt.Text)
            If Convert.ToDecimal(paidamt) <= Convert.ToDecimal(grdBatch.Rows(grdindex).Cells(7).Text) Then
              ' With bills off, the row is also checked against the receipt's collection: the paid
              ' amount alone, then hdnTTotal plus the paid amount; for example 700 + 400 = 1100
              ' against a collection of 1000 is refused.
              If chkWithbills.Checked <> True Then
                If Convert.ToDecimal(divLbl_TotalColl.Text) < Convert.ToDecimal(txtpaidamt.Text) Then
                  RunScript("ShowError('Warning','Paid amount cannot greater then collected amount ')", False)
                  Exit Sub
                End If
                If ((Convert.ToDecimal(hdnTTotal.Value)) + Convert.ToDecimal(txtpaidamt.Text)) > Convert.ToDecimal(divLbl_TotalColl.Text) Then
                  RunScript("ShowError('Warning','Total amount  cannot greater then collected amount ')", False)
                  Exit Sub
                End If
              End If
              ' Cell 3 holds the bill date as dd/MM/yyyy text; a date that will not parse stops
              ' the save.
              If genfun.ConvertToDate(grdBatch.Rows(grdindex).Cells(3).Text, ObjReceiptDtldto.BillDate, "dd/MM/yyyy") = False Then
                RunScript("ShowError('Warning','Date conversion failed')", False)
                Exit Sub
              End If
              ' GridView renders empty bound cells as "&nbsp;", so that text is stored as an empty
              ' string.
              ObjReceiptDtldto.BillNo = IIf(grdBatch.Rows(grdindex).Cells(2).Text = "&nbsp;", "", grdBatch.Rows(grdindex).Cells(2).Text)

              ' The grid's data keys are read by position: 0 gives the module, 1 the bill serial,
              ' 2 the IP number and 3 the bill's counter.
              ObjReceiptDtldto.BillSLNO = grdBatch.DataKeys(grdindex).Values(1).ToString()
              hdnbillno.Value = grdBatch.DataKeys(grdindex).Values(1).ToString()
              ObjReceiptDtldto.CancelStatus = "N"
              ObjReceiptDtldto.ClaimNo = IIf(grdBatch.Rows(grdindex).Cells(5).Text = "&nbsp;", "", grdBatch.Rows(grdindex).Cells(5).Text)
              ' With bills on, the counter chosen in the header is used; otherwise the bill row's
              ' own counter is used.
              If chkWithbills.Checked = True Then
                ObjReceiptDtldto.CounterCode = hdnCounterCode.Value
              Else
                ObjReceiptDtldto.CounterCode = grdBatch.DataKeys(grdindex).Values(3).ToString()
              End If
              ObjReceiptDtldto.EnterDate = DateTime.Now
              ObjReceiptDtldto.UserCode = Session("UserCode")
              ObjReceiptDtldto.IPNo = grdBatch.DataKeys(grdindex).Values(2).ToString()

              ObjReceiptDtldto.Modules = grdBatch.DataKeys(grdindex).Values(0).ToString()
              ObjReceiptDtldto.MultiHospitalCode = CType(Session("HO_CODE"), String)
              ' The net amount is the paid amount less the TDS amount, so 1000 paid with 100 TDS
              ' stores 900; amounts are formatted with the pattern held in hdndecimal.
              ObjReceiptDtldto.NetAmount = Format(Val(txtpaidamt.Text.Trim) - Convert.ToDecimal(Val(txtTDS.Text.Trim)), hdndecimal.Value)
              ObjReceiptDtldto.TDSAmount = Format(Convert.ToDecimal((Val(txtTDS.Text.Trim))), hdndecimal.Value)
              ObjReceiptDtldto.TDSPerc = Format(Convert.ToDecimal(Val(hdnTDSPerc.Value.Trim)), hdndecimal.Value)
              ObjReceiptDtldto.PatientName = Patientname.Text
              ObjReceiptDtldto.PatientNo = IIf(grdBatch.Rows(grdindex).Cells(4).Text = "&nbsp;", "", grdBatch.Rows(grdindex).Cells(4).Text)
              ObjReceiptDtldto.ReciepNo = hdnRecNo.Value.Trim()
              ObjReceiptDtldto.Oucode = IIf(CType(grdBatch.Rows(grdindex).FindControl("hdnoucode"), HiddenField).Value = "&nbsp;", "", CType(grdBatch.Rows(grdindex).FindControl("hdnoucode"), HiddenField).Value)

              ' The receipt date comes from the date box for a new receipt, or from the displayed
              ' date of the existing receipt.
              If chkWithbills.Checked = True Then
                genfun.ConvertToDate(txtRecDate.Value, ObjReceiptDtldto.RecieptDate, "dd/MM/yyyy")
              Else
                genfun.ConvertToDate(divLbl_RecDate.InnerText, ObjReceiptDtldto.RecieptDate, "dd/MM/yyyy")
              End If

              If txtrejectamt.Text.Trim.Length <> 0 Then
                ObjReceiptDtldto.RejectedAmount = Format(Val(txtrejectamt.Text), hdndecimal.Value)
              Else
                ObjReceiptDtldto.RejectedAmount = 0.0
              End If

              ObjReceiptDtldto.Discount = Format(Val(txtDiscount.Text), hdndecimal.Value)
              ObjReceiptDtldto.ExtraAmount = Format(Val(txtExtra.Text), hdndecimal.Value)
              ObjReceiptDtldto.WriteOff = Format(Val(txtWriteOff.Text), hdndecimal.Value)
              ' The write-off limit applies only when GetHospitalHOC returns "Y" and the user's
              ' menu data has no WRITEOFF_LIMIT entry; users holding that entry skip the check.
              Dim WriteoffAuthority As String = ""
              Dim dt_user As DataTable
              Dim dt_Hosp As DataTable
              Dim writeofflimit As Object
              WriteoffAuthority = ObjInsBll.GetHospitalHOC()
              If WriteoffAuthority = "Y" Then
                dt_user = New MenuBLL().GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")

                If dt_user.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'").Length = 0 Then
                  dt_Hosp = New HospitalBLL().GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                  If dt_Hosp.Rows.Count > 0 Then
                    ' The limit is the first hospital row's MHN_WRTOFFLIMIT; with a limit of 500,
                    ' a write-off of 600 is refused, and when no hospital row is found nothing is
                    ' checked.
                    writeofflimit = dt_Hosp.Rows(0).Item("MHN_WRTOFFLIMIT")
                    If ObjReceiptDtldto.WriteOff > writeofflimit Then
                      RunScript("ShowError('Warning','WriteOff exceeded');", False)
                      txtWriteOff.Focus()
                      Exit Sub
                    End If
                  End If
                Else
                  'Do not check for write off limt
                End If
              End If
              ' The master is inserted only after every row check has passed, so a refused row
              ' never creates a master; an empty returned serial means the insert failed.
              If chkWithbills.Checked = True Then
                ObjCdDto = objbll.InsertReceiptMaster(ObjCdDto, Nothing)
                If ObjCdDto.RecieptSlno <> "" Then
                  hdnRecSlNo.Value = ObjCdDto.RecieptSlno
                Else
                  RunScript("ShowError('Error','Receipt Colletion Failed')", False)
                  Exit Sub
                End If
              End If
              ' With bills off, the detail uses whatever receipt serial hdnRecSlNo already holds.
              ObjReceiptDtldto.RecieptSlno = hdnRecSlNo.Value
              ObjReceiptDtldto.Remarks = txtRemarks.Text
              resp = ObjInsBll.InsertRecieptDetails(ObjReceiptDtldto)

              If resp Then
                If chkWithbills.Checked <> True Then
                  RunScript("ShowSuccess();", False)
                Else
                  genfun.RunScript(Me, " $('#divconfirmation').text('Data saved successfully. Do you want to print?'); ShowPrintDialog();", False)
                End If
                ' After a save, the bill list for the receipt is reloaded and the search is run
                ' again, so the grid shows the updated dues.
                BillList(txtRFDate.Text, txtRTDate.Text, hdnRecNo.Value)
                btnSearchBill_Click(sender, e)
                ' Once the new receipt exists, the customer is shown and the search controls are
                ' disabled, which keeps further rows under the same receipt.
                If chkWithbills.Checked = True Then
                  divLbl_CustName.Text = txtCustomer.Value
                  btnSearchDummy.Disabled = True
                  btnSearch.Enabled = False
                  lblCounter.Style("display") = "normal"
                  divLbl_RecDate.InnerText = txtRecDate.Value
                End If
              Else
                RunScript("ShowError('Warning','Error occured cannot save')", False)
              End If
            Else
              RunScript("ShowError('Warning','Billed amount cannot greater than <br> amount due')", False)
              Exit Sub
            End If
          Else
            RunScript("ShowError('Warning','Enter paid amount')", False)
            txtpaidamt.Focus()
          End If
        Else
          RunScript("ShowError('Warning','Enter receipt #')", False)
          txtRecNo.Focus()
        End If
      End If
      RunScript("validation();", False)
    Catch ex As Exception
      genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
      RunScript("ShowError('Error','Error occured cannot save')", False)
    End Try
  End Sub

#End Region

#Region "Button Next/Clear"
#Region "Button Clear/Cancel"
  ''' <summary>
  ''' Clears the grid and search filters, ticks every bill-type box, hides the collection section,
  ''' unticks with-bills and resets the receipt date range to run from six months back to today.
  ''' </summary>
  Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
    ' resetting datagrid within receipts box
    grdBatch.DataSource = New DataTable
    grdBatch.DataBind()
    txtBatcNo.Text = ""
    ddlSearch.SelectedIndex = 0
    hdnPatientNo.Value = ""
    lblSearch.Text = "Bill #"
    txtSearch.Text = ""
    ddlSearch.SelectedValue = "BillNo"
    ddlSearch.Enabled = True
    txtSearch.Enabled = True
    RunScript("$('#hdnSearchIndex').val('');", True)

    txtFDate.Text = ""
    txtTDate.Text = ""

    chkBilling.Checked = True
    chkIp.Checked = True
    chkOp.Checked = True
    chkParmacy.Checked = True
    lblbillcount.Text = ""
    lbldueamt.Text = ""
    divcollection.Style("display") = "none"
    chkWithbills.Checked = False
    cleardiv()
    txtSearch.Focus()
    txtRFDate.Text = DateTime.Now.AddMonths(-6).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    txtRTDate.Text = DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    txtSearch.Text = String.Empty

  End Sub

  ''' <summary>
  ''' Runs for each bound row: it marks header and pager rows as table sections, then formats the
  ''' amount due in cell 7, which the row command later compares against.
  ''' </summary>
  Protected Sub grdBatch_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles grdBatch.RowDataBound
    grdBatch.UseAccessibleHeader = True
    If Not IsNothing(grdBatch.HeaderRow) Then
      grdBatch.HeaderRow.TableSection = TableRowSection.TableHeader
    End If
    If Not IsNothing(grdBatch.TopPagerRow) Then
      grdBatch.TopPagerRow.TableSection = TableRowSection.TableHeader
    End If
    If Not IsNothing(grdBatch.BottomPagerRow) Then
      grdBatch.BottomPagerRow.TableSection = TableRowSection.TableFooter
    End If
    ' TDS entry stays enabled only when hdnorder is "Y".
    Dim tdsflag As String = "N"
    If hdnorder.Value = "Y" Then
      tdsflag = "Y"
    End If
    If e.Row.RowType = DataControlRowType.DataRow Then
      e.Row.Cells(7).Text = Format(Val(e.Row.Cells(7).Text), hdndecimal.Value)
      ' In mode W, the full amount due is placed in the write-off box; in any other mode, every
      ' amount box starts at zero, formatted with hdn_decimal.
      If Request.QueryString("Mode") = "W" Then
        CType((e.Row.FindControl("txtWriteOff")), TextBox).Text = e.Row.Cells(7).Text
        CType((e.Row.FindControl("txtPaid")), TextBox).CssClass = "txtPaid text"
      Else
        CType((e.Row.FindControl("txtWriteOff")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)
        CType((e.Row.FindControl("txtDiscount")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)
        CType((e.Row.FindControl("txtTDS")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)

        If tdsflag = "Y" Then
          CType((e.Row.FindControl("txtTDS")), TextBox).Enabled = True
        Else
          CType((e.Row.FindControl("txtTDS")), TextBox).Enabled = False
        End If

        CType((e.Row.FindControl("txtReject")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)
        CType((e.Row.FindControl("txtExtra")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)
        CType((e.Row.FindControl("txtPaid")), TextBox).Text = FormatNumber(0, hdn_decimal.Value)
        CType((e.Row.FindControl("txtPaid")), TextBox).CssClass = "txtPaid Mandatory text lblDecimal"
      End If

      ' With no receipt number typed, only discount and write-off remain editable, and paid, TDS,
      ' rejected and extra amounts are locked.
      If txtRecNo.Text = "" Then
        CType((e.Row.FindControl("txtPaid")), TextBox).Enabled = False
        CType((e.Row.FindControl("txtDiscount")), TextBox).Enabled = True
        CType((e.Row.FindControl("txtWriteOff")), TextBox).Enabled = True
        CType((e.Row.FindControl("txtTDS")), TextBox).Enabled = False
        CType((e.Row.FindControl("txtReject")), TextBox).Enabled = False
        CType((e.Row.FindControl("txtPaid")), TextBox).Enabled = False
        CType((e.Row.FindControl("txtExtra")), TextBox).Enabled = False
      End If

    End If
  End Sub

  ''' <summary>
  ''' Clears the form and the receipt state, sets both receipt dates to today, re-enables receipt
  ''' entry and triggers the clear button on the client, which resets the grid as well.
  ''' </summary>
  Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
    Dim objEClaim As New EClaimBLL
    clearAll()
    cleardiv()
    txtRFDate.Text = DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    txtRTDate.Text = DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    txtRecNo.Text = ""
    hdnRecSlNo.Value = ""
    txtRFDate.Enabled = True
    txtRTDate.Enabled = True
    txtRecNo.Enabled = True
    ' The counter label is shown only when GetMultihosp returns "Y".
    If objEClaim.GetMultihosp() = "Y" Then
      lblCounter.Style("display") = "normal"
    End If
    divLbl_RecDate.InnerText = ""
    txtRecieptNo.InnerText = ""
    RunScript("$('#btnClear').trigger('click');", True)
    chkWithbills.Disabled = False
    txtRecNo.Focus()
    hdnFocusControl.Value = "#txtRecNo"
    hdnPatientNo.Value = ""
    RunScript("$('#trPatient').hide();", False)
    divLbl_DisAuthority.Disabled = False
    divLbl_DisCategory.Disabled = False
    divLbl_CustName.Enabled = True
  End Sub

#End Region
#End Region


End Class
