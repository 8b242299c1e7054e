' Handles the bill-search button of a discharge-request page. It refreshes two summary amounts,
' checks the customer, module, date and batch inputs, then loads outstanding bills through
' InsuranceBLL into grdBatch. Unverified searches use GetPendingBills and verified ones use
' GetPendingClaims; the field picked in ddlSearch decides which argument carries the txtSearch
' text. Any failed check shows a warning through RunScript and returns early, leaving the grid
' empty. Returned rows are numbered, totalled, kept in ViewState and bound, and in Mode W the
' whole due amount is shown as write-off.
Imports System.Data
Imports Microsoft.VisualBasic
Imports Cylaza.Sysatro.CAS.Domain

Partial Class NS_DischargeRequest
    Inherits System.Web.UI.Page

    Protected Sub btnSearchBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchBill.Click

        Dim objGen As New GenFunction
        Dim objins As New InsuranceBLL
        Dim billingcoll As Boolean = True
        Dim ipcoll As Boolean = True
        Dim opcoll As Boolean = True
        Dim pharmacycoll As Boolean = True
        Dim dtBills As New DataTable
        Dim txt As System.Web.UI.WebControls.TextBox
        ' Both dates start as the default Date value (01/01/0001). That value is what reaches the
        ' BLL whenever a date box is empty, or is cleared further down because a batch or search
        ' text was given.
        Dim ToDate As Date = Nothing
        Dim FromDate As Date = Nothing
        ' Bill plus extra gives the grand total, e.g. 100 + 20 with hdn_decimal 2 gives "120.00".
        ' Digit grouping is off so later Val calls can read the text back, since Val("1,234")
        ' stops at the comma and returns 1.
        txtTTotal.Value = FormatNumber(Val(lblTBill.Text) + Val(lblTExtra.Text), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' Balance is collected minus (total plus refund), e.g. 500 - (120 + 30) = "350.00".
        divLbl_TotalBalance.Text = FormatNumber(Val(divLbl_TotalColl.Text) - (Val(txtTTotal.Value) + Val(hidRefundAmt.Value)), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' The grid is emptied before any validation, so every early exit below leaves no rows from
        ' an earlier search on screen.
        grdBatch.DataSource = New DataTable
        grdBatch.DataBind()
        DivNoContent.Visible = False
        ' The four module flags simply mirror their checkboxes, so the True they were declared
        ' with is always overwritten.
        If chkOp.Checked = True Then
            opcoll = True
        Else
            opcoll = False
        End If
        If chkIp.Checked = True Then
            ipcoll = True
        Else
            ipcoll = False
        End If
        If chkParmacy.Checked = True Then
            pharmacycoll = True
        Else
            pharmacycoll = False
        End If
        If chkBilling.Checked = True Then
            billingcoll = True
        Else
            billingcoll = False
        End If
        ' Records on the page whether only verified bills were asked for.
        If chkVerBillOnly.Checked = True Then
            hdnverifybills.Value = "Verified"
        Else
            hdnverifybills.Value = ""
        End If
        If chkWithbills.Checked = True Then
            divLbl_RecDate.InnerText = txtRecDate.Value
        End If
        ' In Mode W a customer must be chosen before anything else is checked.
        If Request.QueryString("Mode") = "W" Then
            If hdnCustomerCode.Value = "" Then
                RunScript("ShowError('Warning','Please select any customer')", False)
                txtCustomer.Focus()
                Exit Sub
            End If
        End If
        ' With-bills mode also needs a customer. On failure it puts the panel back into
        ' customer-entry state: name and receipt-date labels hidden, search buttons disabled,
        ' customer box shown, collection panel at 45% width.
        If chkWithbills.Checked = True Then
            If hdnCustomerCode.Value = "" Then
                RunScript("ShowError('Warning','Please select any customer')", False)
                divLbl_CustName.Style("display") = "none"
                divLbl_RecDate.Style("display") = "none"
                btnSearchDummy.Disabled = True
                btnSearch.Enabled = False
                txtCustomer.Style("display") = "block; width: 89%;"
                txtCustomer.Focus()
                lblCounter.Style("display") = "normal"
                txtRecDate.Style("display") = "normal"
                divAmtsettled.Style("display") = "none"
                RunScript("$('#divcollection').attr('style', 'display:block');$('#divcollection').css('width', '45%');", True)

                Exit Sub
            End If

        ElseIf txtRecNo.Text = "" And hdnCustomerCode.Value = "" Then
            ' Reached only outside with-bills mode when both the receipt number and the customer
            ' are empty. cleardiv runs before the warning.
            cleardiv()

            RunScript("ShowError('Warning','No Data Found')", False)

            Exit Sub
        End If

        'Added to load the bills of the transferred patient(New Sysatro patient no)
        If hdnPatientNo.Value <> "" Then
            ' A known patient number forces the dropdown to its second entry, loads the number
            ' into the search box and locks both controls so the user cannot change the target
            ' patient.
            ddlSearch.SelectedIndex = 1
            ddlSearch.Enabled = False
            txtSearch.Text = hdnPatientNo.Value
            lblSearch.Text = "Patient ID"
            RunScript("$('#trPatient').show();", False)
            txtSearch.Enabled = False
        End If

        If ddlSearch.SelectedValue = "BillNo" And txtSearch.Text.Trim.Length > 0 Then
            ' Bill numbers are left-padded to six digits, e.g. "123" becomes "000123". Longer
            ' input is left unchanged, because PadLeft never truncates.
            If txtSearch.Text.Trim.Length <> 6 Then
                txtSearch.Text = txtSearch.Text.PadLeft(6, "0")
            End If

            ' The module check applies only to a bill-number search with text; other search types
            ' may run with every module unchecked.
            If (Not opcoll) And (Not ipcoll) And (Not pharmacycoll) And (Not billingcoll) Then
                RunScript("ShowError('Warning','Please select any modules')", False)
                chkOp.Focus()
                Exit Sub
            End If
        End If
        'Validations 
        If txtFDate.Text = "" Then
            ' An empty From box keeps the default date instead of failing validation.
            FromDate = New Date
        Else
            ' Text that does not parse in dd/MM/yyyy form is rejected, and the box is cleared so
            ' the bad value is not posted again.
            If objGen.ConvertToDate(txtFDate.Text, FromDate, "dd/MM/yyyy") = False Then
                RunScript("ShowError('Warning','Enter valid from date')", False)
                txtFDate.Text = ""
                txtFDate.Focus()
                Exit Sub
            End If
        End If
        If txtTDate.Text = "" Then
            ToDate = New Date
        Else
            If objGen.ConvertToDate(txtTDate.Text, ToDate, "dd/MM/yyyy") = False Then
                RunScript("ShowError('Warning','Enter valid to date')", False)
                txtTDate.Text = ""
                txtTDate.Focus()
                Exit Sub
            End If
        End If
        ' In with-bills mode the from/to order is not checked at all.
        If Not chkWithbills.Checked Then
            If txtFDate.Text <> "" And txtTDate.Text <> "" Then
                ' The range is checked only when both dates are entered; one date on its own leaves
                ' that end of the search open.
                If FromDate > ToDate Then
                    RunScript("ShowError('Warning','From date should not be greater than to date')", False)
                    txtFDate.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' A batch number is accepted only together with the verified-bills option.
        If txtBatcNo.Text.Trim.Length > 0 Then
            If chkVerBillOnly.Checked = False Then
                RunScript("ShowError('Warning','Please select verified bills')", False)
                Exit Sub
            End If
        End If
        ' A batch or search text resets both dates, so the date boxes are ignored for such
        ' searches. The order check above has still run against them. Apostrophes are removed
        ' before the length test, so text made only of apostrophes counts as empty.
        If txtBatcNo.Text.Trim.Replace("'", "").Trim.Length > 0 Or txtSearch.Text.Trim.Replace("'", "").Trim.Length > 0 Then
            FromDate = New Date
            ToDate = New Date
        End If
        ' Unverified searches go to GetPendingBills and verified ones to GetPendingClaims. For
        ' claims, which arguments are filled depends on whether a batch number, search text, both
        ' or neither were given. A ddlSearch value matching no branch leaves dtBills empty and takes
        ' the no-rows path.
        If chkVerBillOnly.Checked = False Then
            If ddlSearch.SelectedValue = "BillNo" Then
                ' For a bill search the text goes in the bill-number slot, and the patient comes
                ' from the hidden field, which may be empty.
                dtBills = objins.GetPendingBills(hdnmhcode.Value, FromDate, ToDate, hdnPatientNo.Value, "", txtSearch.Text.Trim, opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")

            ElseIf ddlSearch.SelectedValue = "PatientNo" Then
                Dim objPat As New Cylaza.Sysatro.CAS.Domain.PatientBLL
                ' The converted number is written back into the box, so both the query and the
                ' next postback use it.
                txtSearch.Text = objPat.PatientNumberConvert(txtSearch.Text.Trim)
                dtBills = objins.GetPendingBills(hdnmhcode.Value, FromDate, ToDate, txtSearch.Text.Trim, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")

            ElseIf ddlSearch.SelectedValue = "PatientName" Then
                dtBills = objins.GetPendingBills(hdnmhcode.Value, FromDate, ToDate, hdnPatientNo.Value, txtSearch.Text.Trim, "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")

            ElseIf ddlSearch.SelectedValue = "ClaimNo" Then
                ' For a claim search the text goes in the final argument; all other search slots
                ' stay empty.
                dtBills = objins.GetPendingBills(hdnmhcode.Value, FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, txtSearch.Text.Trim)

            End If
        Else
            If ddlSearch.SelectedValue = "BillNo" Then
                If txtBatcNo.Text.Trim.Length > 0 And txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, hdnPatientNo.Value, "", FromDate, ToDate, "", "", txtSearch.Text.Trim, opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtBatcNo.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, hdnPatientNo.Value, "", FromDate, ToDate, "", "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, hdnPatientNo.Value, "", FromDate, ToDate, "", "", txtSearch.Text.Trim, opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                Else
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, hdnPatientNo.Value, "", FromDate, ToDate, "", "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                    ' Only this case, verified bill search with neither batch nor text, drops rows
                    ' whose DUEAMOUNT is not positive. ToTable copies the filtered view into a new
                    ' table, so the filter carries into binding and totals.
                    dtBills.DefaultView.RowFilter = "DUEAMOUNT > 0 "
                    dtBills = dtBills.DefaultView.ToTable
                End If
            ElseIf ddlSearch.SelectedValue = "PatientNo" Then
                Dim objPat As New Cylaza.Sysatro.CAS.Domain.PatientBLL
                txtSearch.Text = objPat.PatientNumberConvert(txtSearch.Text.Trim)
                If txtBatcNo.Text.Trim.Length > 0 And txtSearch.Text.Trim.Length > 0 Then
                    ' With both batch and text, the converted patient number takes the patient
                    ' slot. With batch only, hdnPatientNo is used instead.
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, txtSearch.Text.Trim, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtBatcNo.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, txtSearch.Text.Trim, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                Else
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                End If
            ElseIf ddlSearch.SelectedValue = "PatientName" Then
                If txtBatcNo.Text.Trim.Length > 0 And txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, txtSearch.Text.Trim, "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtBatcNo.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, txtSearch.Text.Trim, "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                Else
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")
                End If
            ElseIf ddlSearch.SelectedValue = "ClaimNo" Then
                If txtBatcNo.Text.Trim.Length > 0 And txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, txtSearch.Text.Trim)
                ElseIf txtBatcNo.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", txtBatcNo.Text.Trim, hdnCustomerCode.Value, "")
                ElseIf txtSearch.Text.Trim.Length > 0 Then
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, txtSearch.Text.Trim)
                Else
                    dtBills = objins.GetPendingClaims(hdnmhcode.Value, "", "", FromDate, ToDate, hdnPatientNo.Value, "", "", opcoll, ipcoll, pharmacycoll, billingcoll, "BP", "", "", hdnCustomerCode.Value, "")

                End If
            End If
        End If


        If dtBills.Rows.Count > 0 Then
            ' SLNO is inserted as the first column. Writeoff is added empty, presumably for the
            ' grid to fill.
            dtBills.Columns.Add("SLNO").SetOrdinal(0)
            dtBills.Columns.Add("Writeoff")
            Dim totstr As String
            Dim i As Integer = 0
            lbldueamt.Text = ""
            ' lbldueamt serves as the running total and is reformatted on every row. Starting from
            ' "" (Val gives 0), dues of 100.5 and 49.5 at 2 decimals give "100.50", then "150.00".
            ' SLNO numbers rows from 1.
            For i = 0 To dtBills.Rows.Count - 1
                dtBills.Rows(i).Item("SLNO") = i + 1
                lbldueamt.Text = FormatNumber(Val(lbldueamt.Text) + Val(dtBills.Rows(i).Item("DUEAMOUNT").ToString), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
            Next
            divtotal.Style.Item("display") = "normal"
            ' The total is captured before the label gets its "Total Due Amount : " prefix. After
            ' that, Val on the label text would return 0.
            totstr = FormatNumber(Val(lbldueamt.Text), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
            lblbillcount.Text = "Total Bills : " & dtBills.Rows.Count
            lbldueamt.Text = "Total Due Amount : " & FormatNumber(Val(lbldueamt.Text), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' In Mode W the whole due total becomes write-off, e.g. 150.00, while bill, discount,
            ' pending, extra and TDS all show zero.
            If Request.QueryString("Mode") = "W" Then
                lblTBill.Text = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lblTDiscount.Text = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                hidTotDiscount.Value = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lblTWrite.Text = FormatNumber(Val(totstr), hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                hidTotWriteOff.Value = FormatNumber(Val(totstr), hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lblTPending.Text = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                hidTotPending.Value = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lblTExtra.Text = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lblTDS.Text = FormatNumber(0, hdn_decimal.Value, TriState.UseDefault, TriState.UseDefault, TriState.False)
                ' Unlike the balance at the top, this one leaves out hidRefundAmt: collected minus
                ' total only.
                divLbl_TotalBalance.Text = FormatNumber(Val(divLbl_TotalColl.Text) - Val(txtTTotal.Value), Val(hdn_decimal.Value), TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' The bound table is stored in ViewState under "BindedData", so it survives the
            ' postback.
            ViewState("BindedData") = dtBills
            grdBatch.DataSource = dtBills
            grdBatch.DataBind()
            DivNoContent.Visible = False
            ' On the client, every text input whose class contains "text" is set to 0. Blurring
            ' .lblDecimal then runs whatever handlers are attached to those elements.
            RunScript("$('input[type=text][class*=text]').val('0');", False)
            objGen.RunScript(Me, " $('.lblDecimal').blur();", True)

            ' At least one data row exists in this branch, so the first row's txtPaid box is there
            ' to take focus.
            txt = CType(grdBatch.Rows(0).FindControl("txtPaid"), System.Web.UI.WebControls.TextBox)
            txt.Focus()

            ' The column is hidden by its position: 15 holds the row's hidden fields, and 16 the
            ' row's Save button, which must stay for grdBatch_RowCommand.
            grdBatch.Columns(15).Visible = False

            btSave.Style("display") = "Normal"
            ' In with-bills mode the search stays locked after a hit, and the customer name,
            ' counter and receipt date are shown.
            If chkWithbills.Checked = True Then
                divLbl_CustName.Text = txtCustomer.Value
                btnSearchDummy.Disabled = True
                btnSearch.Enabled = False
                lblCounter.Text = hdnCounter.Value
                lblCounter.Style("display") = "normal"
                divLbl_RecDate.InnerText = txtRecDate.Value
                ' With no counter code chosen, the counter label shows a prompt instead of the
                ' hidden counter text.
                If hdnCounterCode.Value = "" Then
                    lblCounter.Text = "Select Counter"
                End If
                divAmtsettled.Style("display") = "none"
                RunScript("$('#divcollection').attr('style', 'display:block');$('#divcollection').css('width', '45%');", True)
            End If
        Else
            ' No rows: the grid is bound empty. In with-bills mode the panel returns to the same
            ' customer-entry state used when no customer is chosen.
            grdBatch.DataSource = New DataTable
            grdBatch.DataBind()
            If chkWithbills.Checked = True Then
                divLbl_CustName.Style("display") = "none"
                divLbl_RecDate.Style("display") = "none"
                btnSearchDummy.Disabled = True
                btnSearch.Enabled = False
                txtCustomer.Style("display") = "block; width: 89%; "
                txtCustomer.Focus()
                lblCounter.Style("display") = "normal"
                txtRecDate.Style("display") = "normal"
                divAmtsettled.Style("display") = "none"
                RunScript("$('#divcollection').attr('style', 'display:block');$('#divcollection').css('width', '45%');", True)
            End If
        End If

    End Sub
End Class
