' Looks up a receipt by number, optionally within a date range, and fills the page's header
' labels, totals and hidden fields from what InsuranceBLL returns. btnSearch_Click saves the date
' range and calls BillList. When BillList returns True, btnSearch_Click sets the verified-bills
' box, chains into btnSearchBill_Click and locks the receipt and date inputs. Amounts are
' formatted to the number of places held in hdn_decimal. Many are later read back with Val, so the
' page's fields act as shared state between steps. Client-side effects go through RunScript and
' ShowMessage, which register jQuery snippets for the response.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Partial Class NS_DischargeRequest
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Zeroes every total label and its hidden copy. TriState.False turns off digit grouping, so
    ''' the text stays readable by Val later (Val stops at a comma, so "1,250.00" would read as 1).
    ''' </summary>
    Private Sub cleardiv()
        lblTBill.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        lblTDiscount.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        hidTotDiscount.Value = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        lblTWrite.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        hidTotWriteOff.Value = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        lblTPending.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        hidTotPending.Value = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        lblTExtra.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        lblTDS.Text = FormatNumber(0, CInt(hdn_decimal.Value), , , TriState.False)
        ' Recomputes the balance as collected minus the current total, so it keeps whatever
        ' collection is still shown.
        divLbl_TotalBalance.Text = FormatNumber(Val(divLbl_TotalColl.Text) - Val(txtTTotal.Value), CInt(Val(hdn_decimal.Value)), , , TriState.False)
    End Sub
    ''' <summary>
    ''' Resets the receipt header and the collected, balance and total figures. BillList calls this
    ''' before filling a newly found receipt, so values from the previous lookup do not linger.
    ''' </summary>
    Private Sub clearAll()
        divLbl_TotalColl.Text = FormatNumber(0, CInt(hdn_decimal.Value))
        divLbl_TotalBalance.Text = FormatNumber(0, CInt(Val(hdn_decimal.Value)), , , TriState.False)
        txtTTotal.Value = FormatNumber(0, CInt(hdn_decimal.Value))
        divLbl_CustName.Text = ""
        hdnCustomerCode.Value = ""
        divLbl_DisAuthority.Value = ""
        hdnDisAuthority.Value = ""
        divLbl_DisCategory.Value = ""
        txtRecNo.Focus()
    End Sub
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then Script = "$(document).ready(function() {   " & Script & "});"

        ' The key joins a timestamp and a Rnd value so that several scripts registered in one
        ' request are less likely to share a key. A block whose type and key are already
        ' registered is not added again.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), (Date.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500))), Script, True)
    End Sub
    ''' <summary>
    ''' Display Toaster Message
    ''' Auto Delay by default
    ''' </summary>
    Private Sub ShowMessage(sMessage As String, Optional bAutoHide As Boolean = True)
        ' An empty message clears and hides the message box. Any other message is shown, and with
        ' bAutoHide it fades out after 6000 ms.
        Dim sJavascript As String = If(sMessage = "", "$('#divMessage').html('').hide();", ("$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"))
        If bAutoHide AndAlso sMessage <> "" Then sJavascript += "$('#divMessage').delay(6000).fadeOut('slow');"
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), (Date.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(500))), sJavascript, True)
    End Sub
    ''' <summary>
    ''' Returns True only when the receipt is found and not judged settled. Every validation
    ''' failure, a missing receipt and each settled case return False. After a caught exception the
    ''' function ends without a Return, so VB yields the default False.
    ''' </summary>
    Private Function BillList(ByVal FDate As String, ByVal TDate As String, ByVal receiptno As String) As Boolean
        Dim objInsbll As New InsuranceBLL
        Dim dt As New DataTable
        Dim objGen As New GenFunction
        Dim frmDate, toDate As Date
        Dim withDetails As Boolean
        Dim recnolen As Integer = receiptno.Trim().Length
        withDetails = False
        If recnolen = 0 Then
            RunScript("ShowError('Warning','Enter receipt #')", False)
            txtRecNo.Focus()
            cleardiv()
            Return False

        End If
        ' Short receipt numbers are left-padded to six digits, e.g. "123" becomes "000123", and
        ' written back so the box shows the number actually searched.
        If recnolen < 6 Then
            txtRecNo.Text = receiptno.PadLeft(6, "0"c)
            receiptno = txtRecNo.Text
        End If
        If chkWithbills.Checked = True Then

        End If
        ' Dates are parsed as dd/MM/yyyy only when supplied. The checks below then require both
        ' dates or neither.
        If FDate <> "" Then objGen.ConvertToDate(FDate, frmDate, "dd/MM/yyyy")
        If TDate <> "" Then objGen.ConvertToDate(TDate, toDate, "dd/MM/yyyy")
        If FDate = "" And TDate <> "" Then
            RunScript("ShowError('Warning','Enter valid from date')", False)
            cleardiv()
            Return False
        ElseIf FDate <> "" And TDate = "" Then
            RunScript("ShowError('Warning','Enter valid to date')", False)
            cleardiv()
            Return False
        ElseIf FDate = "" And TDate = "" Then
            ' With no dates, both become Date.MinValue, so the range check below passes.
            frmDate = Nothing
            toDate = Nothing
        End If
        If (frmDate > toDate) Then
            RunScript("ShowError('Warning','From date should not be greater than to date')", False)
            txtRFDate.Focus()
            cleardiv()

            Return False
        End If
        Try
            dt = objInsbll.GetRecieptDetails(frmDate, toDate, receiptno, "", hdnmhcode.Value)

            ' Only the first row is read for all header values.
            If dt.Rows.Count > 0 Then
                clearAll()
                txtSearch.Focus()
                RunScript("$('#txtSearch').focus().select();", False)
                RunScript("$('.chkprint').show();")
                RunScript("$('#divLbl_CustName').attr('disabled', true);")
                RunScript("$('#divLbl_DisCategory').attr('disabled', true);")
                RunScript("$('#divLbl_DisAuthority').attr('disabled', true);")
                If Not IsDBNull(dt.Rows(0)("RCC_CHQDDNO")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("CUC_NAME")) Then divLbl_CustName.Text = dt.Rows(0)("CUC_NAME")
                If Not IsDBNull(dt.Rows(0)("BILLAMOUNT")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("DISCOUNT")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("WRITEOFF")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("EXTRA")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("DisAuthority")) Then
                    divLbl_DisAuthority.Value = dt.Rows(0)("DisAuthority")
                    hdnDiscount.Value = "Y"
                    hdnDisAuthority.Value = dt.Rows(0)("DA_CODE").ToString
                End If
                If Not IsDBNull(dt.Rows(0)("DisCategory")) Then
                    divLbl_DisCategory.Value = dt.Rows(0)("DisCategory")
                    hdnDiscCategory.Value = dt.Rows(0)("DC_CODE").ToString
                End If
                txtRecieptNo.InnerText = dt.Rows(0)("RC_NO")
                Dim dtTotals As DataTable
                Dim refundamount As Decimal = 0D
                If Not IsDBNull(dt.Rows(0)("Refund")) Then refundamount = Convert.ToDecimal(dt.Rows(0)("Refund").ToString)
                hidRefundAmt.Value = refundamount

                ' The to-date is the receipt date minus the customer's credit days, and the
                ' from-date is 60 days before that. For example, 30 credit days give to = receipt
                ' date − 30 and from = receipt date − 90.
                If Not IsDBNull(dt.Rows(0)("RCD_DATE")) Then
                    divLbl_RecDate.InnerText = dt.Rows(0)("RCD_DATE")
                    objGen.ConvertToDate(dt.Rows(0)("RCD_DATE"), frmDate, "dd/MM/yyyy")
                    frmDate = frmDate.AddDays(-1 * dt.Rows(0)("CUN_CRDAYS"))
                    txtTDate.Text = objGen.GetDateString(frmDate, "dd/MM/yyyy")


                    Dim StartDT As String = Format(frmDate.AddDays(-60), "dd/MM/yyyy")
                    ' In Format, "/" is the culture's date separator and may come out as "-", so
                    ' it is mapped back to "/".
                    txtFDate.Text = StartDT.Replace("-", "/")
                End If
                If Not IsDBNull(dt.Rows(0)("PENDING")) Then

                End If
                If Not IsDBNull(dt.Rows(0)("Amount")) Then
                    divLbl_TotalColl.Visible = True
                    divLbl_TotalBalance.Visible = True
                    lblTotal.Visible = True
                    lblBalance.Visible = True
                    divLbl_TotalColl.Text = Format(Val(dt.Rows(0)("Amount").ToString), hdndecimal.Value)
                    divLbl_TotalBalance.Text = FormatNumber(Val(dt.Rows(0)("Amount").ToString), CInt(Val(hdn_decimal.Value)), , , TriState.False)
                End If
                If Not IsDBNull(dt.Rows(0)("RCC_WITHDETAILS")) Then
                    ' "N" means no details; any other non-null value counts as with details.
                    withDetails = IIf(dt.Rows(0)("RCC_WITHDETAILS").ToString = "N", False, True)
                End If
                ' These three columns are read without a DBNull check, so a null there raises an
                ' exception that the Catch below handles.
                hdnCustomerCode.Value = dt.Rows(0)("CU_CODE")
                hdnRecSlNo.Value = dt.Rows(0)("RCC_SLNO")
                hdnTDSPerc.Value = dt.Rows(0)("CUN_TDSPER")
                ' A patient-advance receipt switches the search to patient ID mode, fills in the
                ' patient and locks the search controls.
                If Not IsDBNull(dt.Rows(0)("PATIENTADVANCE")) AndAlso Not IsDBNull(dt.Rows(0)("RCC_PTNO")) Then
                    hdnPatientNo.Value = dt.Rows(0)("RCC_PTNO").ToString.Trim()
                    divpatientID.InnerText = hdnPatientNo.Value & IIf(IsDBNull(dt.Rows(0)("PTC_PTNAME")), "", "-" & dt.Rows(0)("PTC_PTNAME"))
                    ddlSearch.SelectedIndex = 1
                    ddlSearch.Enabled = False
                    txtSearch.Text = hdnPatientNo.Value
                    lblSearch.Text = "Patient ID"
                    RunScript("$('#trPatient').show();")
                    txtSearch.Enabled = False
                End If
                RunScript("$('#btnAttachment').show();")
                If dt.Rows(0)("FILEATTACH") = "Y" Then
                    RunScript("$('#btnAttachment').addClass('NotifyDot');")
                End If

                ' Totals are fetched by the receipt's serial number, not by the displayed receipt
                ' number.
                dtTotals = objInsbll.GetTotalAmountByRecieptNo(hdnRecSlNo.Value)
                If dtTotals.Rows.Count > 0 Then
                    lblTBill.Text = Format(dtTotals.Rows(0)("BILLAMOUNT"), hdndecimal.Value)
                    lblTDiscount.Text = Format(dtTotals.Rows(0)("DISCOUNT"), hdndecimal.Value)
                    hidTotDiscount.Value = Format(dtTotals.Rows(0)("DISCOUNT"), hdndecimal.Value)
                    lblTExtra.Text = Format(dtTotals.Rows(0)("EXTRA"), hdndecimal.Value)
                    lblTWrite.Text = Format(dtTotals.Rows(0)("WRITEOFF"), hdndecimal.Value)
                    hidTotWriteOff.Value = Format(dtTotals.Rows(0)("WRITEOFF"), hdndecimal.Value)
                    lblTPending.Text = Format(dtTotals.Rows(0)("PENDING"), hdndecimal.Value)
                    hidTotPending.Value = Format(dtTotals.Rows(0)("PENDING"), hdndecimal.Value)
                    lblTDS.Text = FormatNumber(dtTotals.Rows(0)("TDS"), CInt(hdn_decimal.Value), , , TriState.False)
                    ' Total = bill + extra, and balance = collected − (total + refund). For
                    ' example, collected 1000, bill 800, extra 50 and refund 0 give a total of 850
                    ' and a balance of 150.
                    txtTTotal.Value = FormatNumber(Val(lblTBill.Text) + Val(lblTExtra.Text), CInt(hdn_decimal.Value), , , TriState.False)
                    divLbl_TotalBalance.Text = FormatNumber(Val(divLbl_TotalColl.Text) - (Val(txtTTotal.Value) + Val(hidRefundAmt.Value)), CInt(Val(hdn_decimal.Value)), , , TriState.False)
                    hdnTTotal.Value = FormatNumber(Val(lblTBill.Text) + Val(lblTExtra.Text), CInt(hdn_decimal.Value), , , TriState.False)
                    hdnTBill.Value = Format(dtTotals.Rows(0)("BILLAMOUNT"), hdndecimal.Value)
                    hdnTDiscount.Value = Format(dtTotals.Rows(0)("DISCOUNT"), hdndecimal.Value)
                    hdnTExtra.Value = Format(dtTotals.Rows(0)("EXTRA"), hdndecimal.Value)
                    hdnTWrite.Value = Format(dtTotals.Rows(0)("WRITEOFF"), hdndecimal.Value)
                    hdnTPending.Value = Format(dtTotals.Rows(0)("PENDING"), hdndecimal.Value)
                    hdnTTDS.Value = Format(dtTotals.Rows(0)("TDS"), hdndecimal.Value)
                    lblRecNo.Text = dt.Rows(0)("RC_NO")

                    ' Settlement checks run in order. If collected equals the total, the receipt
                    ' has details and the collected amount is positive, the receipt is settled
                    ' unless with-bills is checked. In that case no ElseIf is tried and the code
                    ' falls through to True. A zero collection that equals the total also counts
                    ' as settled. Otherwise, collected equal to total + refund (e.g. 1000 = 850 +
                    ' 150) counts as settled with a refund.
                    If (Val(divLbl_TotalColl.Text) = Val(txtTTotal.Value) And withDetails = True) AndAlso Val(divLbl_TotalColl.Text) > 0 Then
                        If Not chkWithbills.Checked Then
                            RefundButton.Visible = False
                            RunScript("$('#btnPrint').show();")
                            RunScript("ShowError('Warning','Amount settled.')")

                            Return False
                        End If

                    ElseIf Val(divLbl_TotalColl.Text) = Val(txtTTotal.Value) And withDetails = True AndAlso Val(divLbl_TotalColl.Text) = 0 Then
                        RunScript("ShowError('Warning','Amount settled.')")
                        RunScript("$('#btnPrint').hide();")
                        Return False

                    ElseIf Val(divLbl_TotalColl.Text) = Val(txtTTotal.Value) + refundamount Then

                        RunScript("ShowError('Warning','Amount settled/Refund')")
                        RunScript("$('#btnPrint').show();")
                        Return False

                    End If

                Else
                    ' With no totals row the receipt is still treated as found, and the function
                    ' returns True.
                    RunScript("$('#btnPrint').show();")
                End If

                RunScript("$('#btnPrint').show();")
                Return True

            Else
                ' For a receipt that is not found, the grid is emptied and both the header and the
                ' totals are reset.
                RefundButton.Visible = False
                RunScript("ShowError('Warning','Receipt not found/cancelled/refunded')")
                grdBatch.DataSource = New DataTable
                grdBatch.DataBind()
                clearAll()
                cleardiv()
                Return False
            End If
        Catch ex As Exception
            ' Logs the method name, the error and the request URL, then shows a generic error.
            genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to load data')", False)
        End Try


    End Function


    Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim result As Boolean
        Try
            ' The entered date range is copied to hidden fields before the lookup. The with-bills
            ' box is disabled whatever the outcome.
            hdnRFDate.Value = txtRFDate.Text
            hdnRTDate.Value = txtRTDate.Text

            chkWithbills.Disabled = True

            result = BillList(txtRFDate.Text, txtRTDate.Text, txtRecNo.Text)

            If result = True Then
                ' An empty hdnverifybills unticks verified-bills-only; any other value ticks it.
                If hdnverifybills.Value = "" Then
                    chkVerBillOnly.Checked = False
                Else
                    chkVerBillOnly.Checked = True
                End If


                ' The bill search runs with the same sender and arguments. The receipt and date
                ' inputs are then locked so the loaded receipt cannot be swapped.
                btnSearchBill_Click(sender, e)
                txtRecNo.Enabled = False
                txtRFDate.Enabled = False
                txtRTDate.Enabled = False
            End If
        Catch ex As Exception
            genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        ' The refund button shows only for a receipt that BillList found open, with a positive
        ' collection; a missing or settled receipt, or an exception, keeps it hidden.
        If result AndAlso Val(divLbl_TotalColl.Text) > 0 Then
            RefundButton.Visible = True
        End If
    End Sub

End Class
