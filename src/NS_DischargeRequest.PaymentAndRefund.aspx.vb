Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Web.Services
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.Page
Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Web.UI.HtmlControls
Partial Class NS_DischargeRequest
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Builds the HTML fragment for the counter dialog: a close button, then a table with a counter
    ''' drop-down filled from the counters of sMhCode. In multi-hospital mode a hospital drop-down
    ''' sits above it. On an exception it logs the error and returns Nothing, since the Catch has no
    ''' Return.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function SelectCounter(ByVal sMhCode As String) As String

        Dim dt As New DataTable
        Dim dtmulti As DataTable = New IndentBLL().GetMultiHospitalList("", "", "")
        Dim counterstring As New StringBuilder

        Try

            Dim objins As New InsuranceBLL
            Dim eClaimBLL As New EClaimBLL

            ' Concatenating with empty strings turns a Nothing code into an empty string before
            ' the lookup.
            dt = objins.GetCounters("" & sMhCode & "")


            ' With the multi-hospital flag "Y", the table is built only when the hospital list has
            ' rows; an empty list leaves just the closing div. Otherwise the counter table appears
            ' only when counters exist.
            If eClaimBLL.GetMultihosp() = "Y" Then
                If dtmulti.Rows.Count > 0 Then
                    counterstring.AppendLine("  <div id='DivRightCloseButton' style='top: 0px;right: 4px;width: 15px;z-index: 1000;padding: 5px;cursor: pointer;height: 20px;border-bottom-color: white;border-bottom-width: 1px;background-color: rgb(211, 71, 27);'>")
                    counterstring.AppendLine("    <img src='../Img/whiteclose.png' id='btnDialogClose' style='margin-left: -3px;' title='Close'>")
                    counterstring.AppendLine("  </div>")
                    counterstring.AppendLine("<div style='margin-top:15px'>")
                    counterstring.AppendLine("<table class='W100'>")
                    counterstring.AppendLine("<tr>")
                    counterstring.AppendLine("<td>")
                    counterstring.AppendLine("  <label class=''>Hospital</label></td>")
                    counterstring.AppendLine(" <td>")
                    counterstring.AppendLine("<select id='ddlclinic' style='width:100%'>")

                    For m As Integer = 0 To dtmulti.Rows.Count() - 1
                        ' The hospital whose MH_CODE equals sMhCode gets the selected attribute,
                        ' so the dialog opens on the requested hospital. Every other hospital is a
                        ' plain option.
                        If sMhCode = dtmulti.Rows(m).Item("MH_CODE") Then
                            counterstring.AppendLine(" <option  value='" & dtmulti.Rows(m).Item("MH_CODE") & "' selected >" & dtmulti.Rows(m).Item("MHC_DESC") & "  </option>")
                        Else
                            counterstring.AppendLine(" <option  value='" & dtmulti.Rows(m).Item("MH_CODE") & "'>" & dtmulti.Rows(m).Item("MHC_DESC") & "</option>")
                        End If
                    Next
                    counterstring.AppendLine("  </select>")
                    counterstring.AppendLine(" </td>")
                    counterstring.AppendLine(" </tr>")
                    counterstring.AppendLine("<tr>")
                    counterstring.AppendLine("<td>")
                    counterstring.AppendLine("  <label class=''>Counter</label></td>")
                    counterstring.AppendLine(" <td>")
                    counterstring.AppendLine("<select id='ddlCounter' style='width:100%'>")
                    ' Options carry CN_CODE as the value and CNC_DESC as the text. In this branch
                    ' the counter select is written even when there are no counter rows, which
                    ' leaves it empty.
                    For i As Integer = 0 To dt.Rows.Count() - 1
                        counterstring.AppendLine(" <option  value='" & dt.Rows(i).Item("CN_CODE") & "'>" & dt.Rows(i).Item("CNC_DESC") & "</option>")
                    Next
                    counterstring.AppendLine("  </select>")
                    counterstring.AppendLine(" </td>")
                    counterstring.AppendLine(" </tr>")
                    counterstring.AppendLine("  </table>")

                End If
            Else
                If dt.Rows.Count() > 0 Then
                    counterstring.AppendLine("  <div id='DivRightCloseButton' style='top: 0px;right: 4px;width: 15px;z-index: 1000;padding: 5px;cursor: pointer;height: 20px;border-bottom-color: white;border-bottom-width: 1px;background-color: rgb(211, 71, 27);'>")
                    counterstring.AppendLine("    <img src='../Img/whiteclose.png' id='btnDialogClose' style='margin-left: -3px;' title='Close'>")
                    counterstring.AppendLine("  </div>")
                    counterstring.AppendLine("<div style='margin-top:15px'>")
                    counterstring.AppendLine("<table class='W100'>")
                    counterstring.AppendLine("<tr>")
                    counterstring.AppendLine("<td>")
                    counterstring.AppendLine("  <label class=''>Counter</label></td>")
                    counterstring.AppendLine(" <td>")
                    counterstring.AppendLine("<select id='ddlCounter' style='width:100%'>")
                    For i As Integer = 0 To dt.Rows.Count() - 1
                        counterstring.AppendLine(" <option  value='" & dt.Rows(i).Item("CN_CODE") & "'>" & dt.Rows(i).Item("CNC_DESC") & "</option>")
                    Next
                    counterstring.AppendLine("  </select>")
                    counterstring.AppendLine(" </td>")
                    counterstring.AppendLine(" </tr>")
                    counterstring.AppendLine("  </table>")
                Else
                    ' With no counters, the dialog shows only a text notice, and the fragment
                    ' contains no ddlCounter select.
                    counterstring.AppendLine("<br /><div style='width: 68%;' >No Counter found .</div>")

                End If
            End If

            ' This closing tag is appended on every path that reaches it, including the empty-list
            ' cases.
            counterstring.AppendLine("</div>")

            Return counterstring.ToString
        Catch ex As Exception
            Dim ObjGen As New GenFunction
            ObjGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        Finally

        End Try

    End Function


    ''' <summary>
    ''' Stores the chosen counter text, counter code and hospital code in session under InsCounter,
    ''' InsCounterCode and MHCode. It goes through HttpContext.Current because a Shared method has
    ''' no page instance.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function SetSessionValues(ByVal CCodetext As String, ByVal CCode As String, ByVal HCode As String) As String

        HttpContext.Current.Session("InsCounter") = CCodetext
        HttpContext.Current.Session("InsCounterCode") = CCode
        HttpContext.Current.Session("MHCode") = HCode

    End Function

    ''' <summary>
    ''' Fills ddlBanks with the banks of the hospital in hdnmhcode. The placeholder goes in at index
    ''' 0 whether or not rows were bound, so SelectedIndex 0 always means no bank is chosen, and
    ''' Validation checks for that. After logging an error it shows a message and returns False.
    ''' </summary>
    Private Function loadBank() As Boolean

        Dim objins As New InsuranceBLL
        Dim dt As New DataTable
        Try
            dt = objins.GetBanksByMH_CODE(hdnmhcode.Value)
            If dt.Rows.Count > 0 And Not IsNothing(dt) Then
                ddlBanks.DataSource = dt
                ddlBanks.DataTextField = "BKC_DESC"
                ddlBanks.DataValueField = "BKC_CODE"
                ddlBanks.DataBind()
            End If
            ddlBanks.Items.Insert(0, "..Select Bank..")

            Return True
        Catch ex As Exception
            Dim ObjGen As New GenFunction
            ObjGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Bank.');", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as loadBank for swipe machines, with sw_code as the value and
    ''' Swc_Desc as the text. The placeholder at index 0 keeps an unselected state.
    ''' </summary>
    Private Function loadswipe() As Boolean

        Dim objins As New InsuranceBLL
        Dim dt As New DataTable
        Try
            dt = objins.GetSwipemachines()
            If dt.Rows.Count > 0 And Not IsNothing(dt) Then
                ddlSwipe.DataSource = dt
                ddlSwipe.DataTextField = "Swc_Desc"
                ddlSwipe.DataValueField = "sw_code"
                ddlSwipe.DataBind()
            End If
            ddlSwipe.Items.Insert(0, "..Select..")

            Return True
        Catch ex As Exception
            Dim ObjGen As New GenFunction
            ObjGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Swipe.');", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills ddl_bankpayment with payment types. Validation treats index 0, the inserted
    ''' placeholder, as no bank payment selected.
    ''' </summary>
    Private Function loadBankpayment() As Boolean

        Dim objins As New InsuranceBLL
        Dim dt As New DataTable
        Try
            dt = objins.Getbankpayment()
            If dt.Rows.Count > 0 And Not IsNothing(dt) Then
                ddl_bankpayment.DataSource = dt
                ddl_bankpayment.DataTextField = "BPC_PAYTYPES"
                ddl_bankpayment.DataValueField = "BP_CODE"
                ddl_bankpayment.DataBind()
            End If
            ddl_bankpayment.Items.Insert(0, "..Select Bank Payment..")

            Return True
        Catch ex As Exception
            Dim ObjGen As New GenFunction
            ObjGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill bank payment.');", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the detail fields each payment mode needs when its amount is above zero. The checks
    ''' run in a fixed order and stop at the first failure, which shows a warning, focuses the field
    ''' and returns False. For example, a cheque amount of 500 with an empty cheque date fails on
    ''' the first check, and the cheque number is never looked at.
    ''' </summary>
    Public Function Validation(ByVal Cash As Int64, ByVal cheque As Int64, ByVal DD As Int64, ByVal Credit As Int64, ByVal BankTransfer As Int64) As Boolean

        ' Cheque and DD share the same date and number boxes.
        If cheque > 0 Or DD > 0 Then
            If txtChequeDate.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter cheque date')", False)
                txtChequeDate.Focus()
                Return False
            ElseIf txtChequeNo.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter cheque no')", False)
                txtChequeNo.Focus()
                Return False
            End If
        End If
        ' A credit card reuses the cheque number box for the card number and the cheque date box
        ' for the expiry date, and takes the name from txtAccNo.
        If Credit > 0 Then
            If txtAccNo.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter card name')", False)
                txtAccNo.Focus()
                Return False
            ElseIf txtChequeNo.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter card no')", False)
                txtChequeNo.Focus()
                Return False
            ElseIf txtChequeDate.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter expiry date')", False)
                txtChequeDate.Focus()
                Return False
            End If
        End If
        ' A bank transfer needs a payment type other than the placeholder, a transfer date and a
        ' reference number.
        If BankTransfer > 0 Then
            If ddl_bankpayment.SelectedIndex = 0 Then
                RunScript("ShowError('Warning','Select bank payment')", False)
                ddl_bankpayment.Focus()
                Return False
            ElseIf txtTransferDate.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter transfer date')", False)
                txtTransferDate.Focus()
                Return False
            ElseIf txtRefNo.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter reference no')", False)
                txtRefNo.Focus()
                Return False
            End If
        End If
        ' The bank name and releasing bank are checked last. They are required for cheque, DD and
        ' bank transfer, but not for a credit card alone.
        If (cheque > 0 Or DD > 0 Or BankTransfer > 0) Then
            If txtBank.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter bank')", False)
                txtBank.Focus()
                Return False
            ElseIf ddlBanks.SelectedIndex = 0 Then
                RunScript("ShowError('Warning','Please select amount releasing bank')", False)
                ddlBanks.Focus()
                Return False
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Applies the same rules as Validation to the refund panel's own controls, with no
    ''' bank-transfer checks. The bank name and DropDownList_dep_bank are required for cheque, DD or
    ''' credit card.
    ''' </summary>
    Public Function Refund_Validation(ByVal Cash As Int64, ByVal cheque As Int64, ByVal DD As Int64, ByVal Credit As Int64, ByVal BankTransfer As Int64) As Boolean

        If cheque > 0 Or DD > 0 Then
            If txt_Cheque_DD_Date.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter cheque date')", False)
                txt_Cheque_DD_Date.Focus()
                Return False
            ElseIf txt_Cheque_DD_No.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter cheque no')", False)
                txt_Cheque_DD_No.Focus()
                Return False
            End If
        End If
        If Credit > 0 Then
            If txt_Account_No.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter card name')", False)
                txt_Account_No.Focus()
                Return False
            ElseIf txt_Cheque_DD_No.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter card no')", False)
                txt_Cheque_DD_No.Focus()
                Return False
            ElseIf txt_Cheque_DD_Date.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter expiry date')", False)
                txt_Cheque_DD_Date.Focus()
                Return False
            End If
        End If

        If (cheque > 0 Or DD > 0 Or Credit > 0) Then
            If txt_Bank.Text.Trim.Length = 0 Then
                RunScript("ShowError('Warning','Enter bank')", False)
                txt_Bank.Focus()
                Return False
            ElseIf DropDownList_dep_bank.SelectedIndex = 0 Then
                RunScript("ShowError('Warning','Please select amount releasing bank')", False)
                DropDownList_dep_bank.Focus()
                Return False
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Opens the refund panel in place of the bill grid and its count and due labels. Each refund
    ''' amount box is set to zero, formatted with the number of decimals in hdn_decimal; a value of
    ''' 2 gives 0.00.
    ''' </summary>
    Protected Sub RefundButton_Click(sender As Object, e As EventArgs) Handles RefundButton.Click
        grdBatch.Visible = False
        lblbillcount.Visible = False
        lbldueamt.Visible = False
        divRefund.Visible = True

        Me.txt_refundCash.Focus()
        txt_refundCash.Text = FormatNumber(0, hdn_decimal.Value)
        txt_refunCheck.Text = FormatNumber(0, hdn_decimal.Value)
        txt_refunDD.Text = FormatNumber(0, hdn_decimal.Value)
        txt_refundCredit.Text = FormatNumber(0, hdn_decimal.Value)
        txt_refundTotal.Text = FormatNumber(0, hdn_decimal.Value)

    End Sub
    ''' <summary>
    ''' Clears the refund inputs, disables the total box again and brings back the bill grid and
    ''' labels that RefundButton_Click hid.
    ''' </summary>
    Protected Sub btnRefundClose_Click(sender As Object, e As EventArgs) Handles btnRefundClose.Click

        txt_refundCash.Text = ""
        txt_refunCheck.Text = ""
        txt_refunDD.Text = ""
        txt_refundCredit.Text = ""
        txt_refundTotal.Text = ""
        txt_refundTotal.Enabled = False
        txt_Cheque_DD_No.Text = ""
        txt_Cheque_DD_Date.Text = ""
        txt_Account_No.Text = ""
        txt_Bank.Text = ""
        grdBatch.Visible = True
        divRefund.Visible = False
        lblbillcount.Visible = True
        lbldueamt.Visible = True


    End Sub

    ''' <summary>
    ''' Clears the same refund inputs as btnRefundClose_Click but leaves the refund panel open.
    ''' </summary>
    Protected Sub btnRefundClear_Click(sender As Object, e As EventArgs) Handles btnRefundClear.Click
        txt_refundCash.Text = ""
        txt_refunCheck.Text = ""
        txt_refunDD.Text = ""
        txt_refundCredit.Text = ""
        txt_refundTotal.Text = ""
        txt_refundTotal.Enabled = False
        txt_Cheque_DD_No.Text = ""
        txt_Cheque_DD_Date.Text = ""
        txt_Account_No.Text = ""
        txt_Bank.Text = ""
    End Sub


    ''' <summary>
    ''' Saves a refund for the loaded receipt. The refund total must equal the receipt's open
    ''' balance exactly, and the user shift must be open when shift checking is on. Dates must parse
    ''' and Refund_Validation must pass before RefundReceiptMaster is called. Each early exit fires
    ''' keyup on the refund amount boxes again once the page is ready.
    ''' </summary>
    Protected Sub btnRefundSave_Click(sender As Object, e As EventArgs) Handles btnRefundSave.Click

        Dim objins As New InsuranceBLL
        Dim objcol As New CollectionDTO

        Dim BalanceAmt As Decimal
        Dim cash As Double
        Dim cheque As Double
        Dim DD As Double
        Dim Credit As Double
        Dim NeftTransfer As Double

        Dim RefundAmt As Double = 0.0
        Dim Totcollection As Decimal
        Dim TotSettled As Decimal
        BalanceAmt = 0.0
        Dim invalidCount As Integer = 0
        Dim PrevRefundAmt As Decimal = 0.0

        If txt_refundTotal.Text.Trim.Length = 0 Then
            RunScript("ShowError('Warning','Please enter the amount')", False)
            ' Triggering keyup on the amount boxes makes any client handlers bound to them run
            ' again after the postback.
            genfun.RunScript(Me, " $('#txt_refundCash,#txt_refunCheck,#txt_refunDD,#txt_refundCredit,#txt_refundBankTransfer').keyup();", True)
            Return
        Else
            RefundAmt = Val(txt_refundTotal.Text)
            Totcollection = Val(divLbl_TotalColl.Text)
            TotSettled = Convert.ToDecimal(txtTTotal.Value)
            PrevRefundAmt = Val(hidRefundAmt.Value)
            ' The balance is the collected amount minus the settled total minus earlier refunds,
            ' all values BillList placed on the page. For example, collected 1000, total 850 and
            ' an earlier refund of 0 give 150, so only a refund of exactly 150 passes the two
            ' checks below.
            BalanceAmt = Totcollection - (TotSettled + PrevRefundAmt)

            If RefundAmt > BalanceAmt Then
                RunScript("ShowError('Warning','Refund amount should not be greater than total collection:" & Convert.ToString(BalanceAmt) & "')", False)
                genfun.RunScript(Me, " $('#txt_refundCash,#txt_refunCheck,#txt_refunDD,#txt_refundCredit,#txt_refundBankTransfer').keyup();", True)
                Return
            ElseIf RefundAmt < BalanceAmt Then
                RunScript("ShowError('Warning','Refund amount should not be less than total collection:" & Convert.ToString(BalanceAmt) & "')", False)
                genfun.RunScript(Me, " $('#txt_refundCash,#txt_refunCheck,#txt_refunDD,#txt_refundCredit,#txt_refundBankTransfer').keyup();", True)
                Return
            End If
        End If

        ' When shift checking is on, CheckUserShift must return "0". Any other text is shown as
        ' the warning with single quotes removed, so the script string stays intact, and the save
        ' button is enabled again.
        If hdnUserShift.Value = "Y" Then
            Dim msg As String = ""
            Dim objCommon As New BillingBLL
            Dim objGen As New GenFunction
            msg = objCommon.CheckUserShift(DateTime.Now, Session("UserCode"), Session("HoCode"))
            If msg <> "0" Then
                objGen.RunScript(Me, "ShowError('Warning','" & msg.Replace("'", "") & "');$('#btnRefundSave').removeAttr('disabled');", False)
                Return
            End If
        End If


        ' An empty amount box counts as zero. A non-empty one is read with Convert.ToDecimal,
        ' which throws on text it cannot parse.
        If txt_refundCash.Text.Trim.Length = 0 Then
            cash = 0
        Else
            cash = Convert.ToDecimal(txt_refundCash.Text)
        End If


        If txt_refundCredit.Text.Trim.Length = 0 Then
            Credit = 0
        Else
            Credit = Convert.ToDecimal(txt_refundCredit.Text)
        End If

        If txt_refunDD.Text.Trim.Length = 0 Then
            DD = 0
        Else
            DD = Convert.ToDecimal(txt_refunDD.Text)
        End If

        If txt_refunCheck.Text.Trim.Length = 0 Then
            cheque = 0
        Else
            cheque = Convert.ToDecimal(txt_refunCheck.Text)
        End If


        ' A bad cheque or DD date does not return at once. It clears the box and raises
        ' invalidCount, so the later checks still run and show their messages.
        If txt_Cheque_DD_Date.Text <> "" Then

            If Not genfun.ConvertToDate(txt_Cheque_DD_Date.Text, objcol.ChequeOrDdDate, "dd/MM/yyyy") Then
                RunScript("ShowError('Warning','Enter valid cheque/dd date')", False)
                txt_Cheque_DD_Date.Text = ""
                txt_Cheque_DD_Date.Focus()
                invalidCount = invalidCount + 1
            End If
            objcol.ChequeOrDdNo = txt_Cheque_DD_No.Text
        End If
        ' AndAlso keeps the numeric comparison from running on an empty string. For a credit card
        ' the expiry date is parsed in its own check and must not be earlier than the current
        ' time.
        If Not txt_refundCredit.Text = "" AndAlso txt_refundCredit.Text > 0 Then
            If Not genfun.ConvertToDate(txt_Cheque_DD_Date.Text, objcol.ChequeOrDdDate, "dd/MM/yyyy") Then
                RunScript("ShowError('Warning','Enter valid expiry date')", False)
                txt_Cheque_DD_Date.Text = ""
                txt_Cheque_DD_Date.Focus()
                invalidCount = invalidCount + 1
            ElseIf objcol.ChequeOrDdDate < System.DateTime.Now Then
                RunScript("ShowError('Warning','Credit card expired')", False)
                txt_Cheque_DD_Date.Focus()
                invalidCount = invalidCount + 1
            End If

            objcol.ChequeOrDdNo = txt_Cheque_DD_No.Text
        End If

        ' Cheque and DD refunds take the bank payment code from GetbankpaymentCredit_DD and use
        ' transfer type "D".
        If cheque > 0 Or DD > 0 Then
            objcol.Bp_code = objins.GetbankpaymentCredit_DD
            objcol.ins_Banktranstype = "D"
        End If

        objcol.AccountNo = txt_Account_No.Text
        ' The bank text fills both Bank and NeftBank, with each single quote doubled. The account
        ' box fills both AccountNo and CreditCardName.
        objcol.Bank = txt_Bank.Text.Replace("'", "''")
        objcol.CreditCardName = txt_Account_No.Text
        objcol.NeftBank = txt_Bank.Text.Replace("'", "''")

        ' The hospital bank is set only when an entry past the index 0 placeholder is chosen.
        If (Me.DropDownList_dep_bank.SelectedIndex > 0) Then
            objcol.HospitalBank = Me.DropDownList_dep_bank.SelectedItem.Value
        End If

        objcol.FinYear = objins.GetFinantialYear
        objcol.CounterCode = hdnCounterCode.Value
        objcol.MultiHospitalCode = hdnmhcode.Value
        objcol.UserCode = Session("UserCode")
        objcol.RecieptSlno = hdnRecSlNo.Value


        ' Validation runs only after the shared fields are filled, and a failure returns before
        ' objcol is saved.
        If Not Refund_Validation(cash, cheque, DD, Credit, NeftTransfer) Then

            genfun.RunScript(Me, " $('#txt_refundCash,#txt_refunCheck,#txt_refunDD,#txt_refundCredit,#txt_refundBankTransfer').keyup();", True)
            Return
        End If


        objcol.CustomerCode = hdnCustomerCode.Value
        objcol.Cash = cash
        objcol.CreditCard = Credit
        objcol.Cheque = cheque
        objcol.DD = DD
        objcol.NEFTTransfer = NeftTransfer
        objcol.receiptDate = System.DateTime.Now
        objcol.RefundRemarks = txtRemarks.Value
        objcol.PatientNo = hdnPatientNo.Value.Trim
        Dim ret As Boolean
        ' With any invalid date the save is skipped and ret keeps its default of False, so the
        ' success branch below does not run.
        If invalidCount = 0 Then

            ret = objins.RefundReceiptMaster(objcol)
        End If


        genfun.RunScript(Me, " $('#txt_refundCash,#txt_refunCheck,#txt_refunDD,#txt_refundCredit,#txt_refundBankTransfer').keyup();", True)
        ' On success the inputs, the totals and the stored earlier refund are cleared. An info
        ' message is shown, and a click on #img_filter is triggered on the client.
        If ret = True Then

            txt_refundCash.Text = ""
            txt_refunCheck.Text = ""
            txt_refunDD.Text = ""
            txt_refundCredit.Text = ""
            txt_refundTotal.Text = ""
            txt_refundTotal.Enabled = False
            txt_Cheque_DD_No.Text = ""
            txt_Cheque_DD_Date.Text = ""
            txt_Account_No.Text = ""
            txt_Bank.Text = ""
            divLbl_TotalColl.Text = ""
            divLbl_TotalBalance.Text = ""
            hidRefundAmt.Value = ""

            genfun.RunScript(Me, "ShowError('Info','Refund successful');", True)
            genfun.RunScript(Me, "$('#img_filter').click();", True)
        End If


    End Sub


    ''' <summary>
    ''' Shows msg as a warning once the DOM is ready and returns True in every case.
    ''' </summary>
    Public Function setalert(ByVal msg As String) As Boolean
        genfun.RunScript(Me, "ShowError('Warning','" & msg & "')", True)
        Return True
    End Function


    ''' <summary>
    ''' Works like loadBank but fills DropDownList_dep_bank for the refund panel. Refund_Validation
    ''' treats its index 0 placeholder as no releasing bank chosen.
    ''' </summary>
    Private Function loadBank_Refund() As Boolean

        Dim objins As New InsuranceBLL
        Dim dt As New DataTable
        Try
            dt = objins.GetBanksByMH_CODE(hdnmhcode.Value)
            If dt.Rows.Count > 0 And Not IsNothing(dt) Then
                DropDownList_dep_bank.DataSource = dt
                DropDownList_dep_bank.DataTextField = "BKC_DESC"
                DropDownList_dep_bank.DataValueField = "BKC_CODE"
                DropDownList_dep_bank.DataBind()
            End If
            DropDownList_dep_bank.Items.Insert(0, "..Select Bank..")

            Return True
        Catch ex As Exception
            Dim ObjGen As New GenFunction
            ObjGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Bank.');", False)
            Return False
        End Try
    End Function




    ''' <summary>
    ''' Marks the header and top pager rows as thead and the bottom pager as tfoot, so the table
    ''' renders with those sections. Each row is checked for Nothing because a grid may not have it,
    ''' for example when no pager is shown.
    ''' </summary>
    Private Sub SetPager()
        grdBatch.UseAccessibleHeader = True
        If Not IsNothing(grdBatch.HeaderRow) Then grdBatch.HeaderRow.TableSection = TableRowSection.TableHeader
        If Not IsNothing(grdBatch.TopPagerRow) Then grdBatch.TopPagerRow.TableSection = TableRowSection.TableHeader
        If Not IsNothing(grdBatch.BottomPagerRow) Then grdBatch.BottomPagerRow.TableSection = TableRowSection.TableFooter
    End Sub


End Class
