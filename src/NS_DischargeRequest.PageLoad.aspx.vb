#Region "ClassImports"
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.DateTime
Imports System.Globalization
Imports System.Data
Imports System.Math
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Presentation
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.Services
#End Region

Partial Public Class NS_DischargeRequest
#Region "Declarations"
    Inherits System.Web.UI.Page

#End Region

    ''' <summary>
    ''' Runs on every request, first load and postback alike. The hospital decimals, session check,
    ''' counter label, patient lock and closing scripts apply each time. The block under IsPostBack
    ''' = False sets defaults only once, and a postback with hdntype "BP" reruns the search for
    ''' receipt numbers left in session.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ins As New InsuranceBLL
        Dim EClaimBLL As New EClaimBLL
        Dim c_Dt As New DataTable

        Dim HospitalDto As New HospitalDto
        Dim HospitalBLL As New HospitalBLL
        Dim criteria1 As New Criteria
        HospitalDto = HospitalBLL.Retrieve(criteria1)(0)
        decimalCount = Convert.ToDecimal(HospitalDto.HospitalDecimal)

        hdnHosDecimal.Value = decimalCount

        ' With no user code in session, the request is sent to the error page. A one-argument
        ' Redirect ends the response, so nothing below runs for that request, although the
        ' hospital lookup above has already run.
        If Len(Session("UserCode")) <= 0 Then
            Response.Redirect("../ErrorForm.aspx?Message=Session Expired.")
        End If
        genfun.CheckSession()

        ShowMessage("", True)
        ' A counter already chosen this session is shown on the label and kept in the hidden
        ' fields. Otherwise the client-side SelectCounter prompt opens for the session's hospital
        ' code.
        If Session("InsCounter") = Nothing Then
            RunScript("SelectCounter('" & Session("HoCode") & "');", False)
        Else
            lblCounter.Text = "Counter : " & Session("InsCounter")
            hdnCounter.Value = "Counter : " & Session("InsCounter")
            hdnCounterCode.Value = Session("InsCounterCode")
        End If
        If Request("Counterwisesearch") = "Y" Then

        End If
        ' This is checked on every load, so the collection panel follows the with-bills box after
        ' each postback.
        If chkWithbills.Checked = True Then
            divcollection.Style("display") = "normal"
        Else
            divcollection.Style("display") = "none"
        End If
        Dim decimalFormat As String = ins.FormatDecimal()
        ' Only the exact format "#0.00" gives 2 decimals, and any other string gives 3.
        ' btnSearchBill_Click rounds all its totals to this count.
        If decimalFormat = "#0.00" Then
            hdn_decimal.Value = 2
        Else
            hdn_decimal.Value = 3
        End If

        If Request("PatientNo") <> "" Then
            hdnPatientNo.Value = Request("PatientNo")
        End If

        ' This also runs on postbacks, so once a patient number has been passed in, the search
        ' stays locked to that patient. btnSearchBill_Click relies on hdnPatientNo in the same
        ' way.
        If hdnPatientNo.Value.Length > 0 Then
            ddlSearch.SelectedValue = "PatientNo"
            txtSearch.Text = hdnPatientNo.Value
            lblSearch.Text = "Patient ID"
            ddlSearch.Enabled = False
            txtSearch.Enabled = False
        End If

        ' First-load defaults. hdnmhcode starts as the session's hospital code, and an "mhcode"
        ' query value further down can replace it.
        If IsPostBack = False Then
            RefundButton.Visible = False
            divRefund.Visible = False
            txt_refundTotal.Enabled = False

            hdn_url.Value = Request("From")
            hdnmhcode.Value = Session("HoCode")
            Dim dtBillType As New DataTable
            Dim Billingbll As New BillingBLL

            dtBillType = Billingbll.GetAssameBillType(Session("HoCode").ToString())
            If dtBillType.Rows.Count > 0 Then
                hdnUserShift.Value = dtBillType.Rows(0)("MHC_USERCASHSHIFT") & ""
            End If
            ' When a hospital has exactly one counter, that counter is selected automatically and
            ' stored in session, so later loads take the session branch above. With any other
            ' count the user must pick a counter. In the multi-hospital case, a receipt number in
            ' the query hides the counter label and skips the lookup.
            If EClaimBLL.GetMultihosp() = "Y" Then
                If Request("receiptno") = Nothing Then
                    c_Dt = ins.GetCounters("" & hdnmhcode.Value & "")
                    If c_Dt.Rows.Count = 1 Then
                        lblCounter.Text = "Counter : " & c_Dt.Rows(0).Item("CNC_DESC")
                        hdnCounterCode.Value = c_Dt.Rows(0).Item("CN_CODE")
                        hdnCounter.Value = c_Dt.Rows(0).Item("CN_CODE")
                        lblCounter.Text = "Counter : " & c_Dt.Rows(0).Item("CNC_DESC")
                        Session("InsCounter") = c_Dt.Rows(0).Item("CNC_DESC")
                        Session("InsCounterCode") = c_Dt.Rows(0).Item("CN_CODE")
                    Else
                        ' The prompt opens only while the label still reads "Select Counter", so a
                        ' counter already shown from session is not asked for again.
                        If lblCounter.Text = "Select Counter" Then
                            RunScript("SelectCounter('" & hdnmhcode.Value & "');", False)

                        End If

                    End If
                    lblCounter.Style("display") = "normal"
                Else
                    lblCounter.Style("display") = "none"
                End If
            Else
                lblCounter.Style("display") = "none"

                If Session("InsCounter") = Nothing Then
                    c_Dt = ins.GetCounters("" & hdnmhcode.Value & "")
                    If c_Dt.Rows.Count = 1 Then
                        lblCounter.Text = "Counter : " & c_Dt.Rows(0).Item("CNC_DESC")
                        hdnCounterCode.Value = c_Dt.Rows(0).Item("CN_CODE")
                        hdnCounter.Value = c_Dt.Rows(0).Item("CN_CODE")
                        lblCounter.Text = "Counter : " & c_Dt.Rows(0).Item("CNC_DESC")
                        Session("InsCounter") = c_Dt.Rows(0).Item("CNC_DESC")
                        Session("InsCounterCode") = c_Dt.Rows(0).Item("CN_CODE")
                    Else
                        RunScript("SelectCounter('" & hdnmhcode.Value & "');", False)

                    End If
                Else
                    lblCounter.Text = "Counter : " & Session("InsCounter")
                    hdnCounter.Value = "Counter : " & Session("InsCounter")
                    hdnCounterCode.Value = Session("InsCounterCode")

                End If

            End If
            If Request.QueryString("Mode") = "W" Then
                divtitle.InnerText = "Batch Wise Writeoff Entry"
                divreceipt.Visible = False
                RunScript("$('#divLbl_CustName').addClass('Mandatory');", True)
            End If
            'Hospital decimal
            hdndecimal.Value = ins.FormatDecimal()
            lblSearch.Text = "Bill #"
            txtRecNo.Focus()
            divLbl_TotalColl.Visible = False
            divLbl_TotalBalance.Visible = False
            lblTotal.Visible = False
            lblBalance.Visible = False



            ' Any field showing should be checked
            chkOp.Checked = True
            ' All four modules start checked, so a first bill-number search passes the
            ' at-least-one-module check in btnSearchBill_Click.
            chkIp.Checked = True
            chkParmacy.Checked = True
            chkBilling.Checked = True

            Dim IndentBLL As New IndentBLL
            Dim objHospSettingsDto As New IndentHospitalSettingsDto

            objHospSettingsDto = IndentBLL.GetHospitalSettings
            Dim iStartingMonth As Integer = objHospSettingsDto.FinYearStartingMonth
            If iStartingMonth = 4 Then
            Else
                If iStartingMonth = 1 Then
                End If
            End If

            ' In a custom format, "/" is replaced by the current culture's date separator. The
            ' Replace turns a "-" separator back into "/" so the value keeps dd/MM/yyyy form. The
            ' other date fields get the same result by using the invariant culture.
            txtRecDate.Value = System.DateTime.Now.ToString("dd/MM/yyyy").Replace("-", "/")

            ' A receipt number from the discharge redirect fills the box and starts the search at
            ' once. With-bills mode is locked off on this path.
            If Request("RecNo") <> Nothing Then
                'IP Discharge redirect to Request
                txtRecNo.Text = Request("RecNo")
                chkWithbills.Disabled = True
                btnSearch_Click(sender, e)
            Else
                Dim strRcptNo, strRecvDate As String
                strRcptNo = Request("receiptno")
                strRecvDate = Request("rdte")

                If Request("mhcode") <> "" Then
                    hdnmhcode.Value = Request("mhcode")
                End If
                txtRecNo.Text = strRcptNo

                ' With a receipt number, both ends of the receipt date range are the given rdte,
                ' or today if none is given. Without one, the range covers the last six months.
                ' AddMonths clamps to the end of a shorter month, so day 31 of a month whose
                ' sixth-earlier month has 30 days gives day 30 as the start.
                If strRcptNo <> Nothing Then
                    RunScript("FillData();", True)
                    ''Assignment
                    If Request("rdte") <> Nothing Then
                        txtRFDate.Text = strRecvDate
                        txtRTDate.Text = strRecvDate
                    Else
                        txtRFDate.Text = System.DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                        txtRTDate.Text = System.DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                    End If

                Else
                    txtRFDate.Text = System.DateTime.Now.AddMonths(-6).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                    txtRTDate.Text = System.DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                End If
            End If

            loadBank()
            loadBank_Refund()
            loadBankpayment()
            loadswipe()
            ''' no expiry
            Dim strHOC As String = ""
            Dim InsuranceBLL As New InsuranceBLL
            strHOC = InsuranceBLL.GetHospitalHOC()
            ' When the hospital HOC setting is "Y", a user whose menu lacks the WRITEOFF_LIMIT
            ' entry is held to the hospital's MHN_WRTOFFLIMIT, with the flag set to "Y". A user
            ' who has the entry gets no limit, with the flag set to "N". If the hospital lookup
            ' returns no row, both fields keep their earlier values.
            If strHOC = "Y" Then
                Dim dtUserMenuData As DataTable
                dtUserMenuData = (New MenuBLL()).GetUserMenuData(hdnmhcode.Value, Session("UserCode"), Session("UserName"), "IN", "S", "")
                If dtUserMenuData.Select("CMENU_UNIQUEID='WRITEOFF_LIMIT'").Length = 0 Then
                    Dim hospbll As New HospitalBLL
                    Dim writeofflimit As DataTable
                    writeofflimit = hospbll.GetMultiHospital(Session("UserCode"), hdnmhcode.Value)
                    Dim limit As Object
                    If writeofflimit.Rows.Count > 0 Then
                        limit = writeofflimit.Rows(0)("MHN_WRTOFFLIMIT")
                        hdnWriteOffLimit.Value = limit
                        hdnWriteOffLimitFlag.Value = "Y"
                    End If
                Else
                    hdnWriteOffLimit.Value = ""
                    hdnWriteOffLimitFlag.Value = "N"
                End If
            End If

            If Request("TDSEdit") = "Y" Then


                hdnorder.Value = "Y"
            Else
                hdnorder.Value = "N"
            End If

        ElseIf hdntype.Value = "BP" Then
            ' Receipt numbers left in session are searched only once. hdntype is cleared before
            ' the search and the session entry after it, so a later postback does not repeat this.
            If Session("receiptnos") <> Nothing Then
                Dim strreceipt As String
                strreceipt = Session("receiptnos")
                txtRecNo.Text = strreceipt
                If strreceipt <> Nothing Then

                    hdnLoadGrid.Value = "N"

                    txtRFDate.Text = genfun.GetDateString(DateTime.Now(), "dd/MM/yyyy")
                    txtRTDate.Text = genfun.GetDateString(DateTime.Now(), "dd/MM/yyyy")
                    hdntype.Value = ""
                    btnSearch_Click(sender, e)
                    Session("receiptnos") = Nothing
                End If
            End If
        End If

        ' Holds a formatted zero at the current decimal count, such as "0.00" for 2 decimals or
        ' "0.000" for 3.
        hdnDecimalVal.Value = FormatNumber(0, hdn_decimal.Value)

        RunScript("DatePickerDesign();defaultvalue();", False)

        SetPager()
    End Sub


    Protected Sub ddlSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlSearch.SelectedIndexChanged
        ' Only the caption changes here. btnSearchBill_Click compares ddlSearch.SelectedValue
        ' against the same four values, and any other value leaves the caption as it was.
        If ddlSearch.SelectedItem.Value = "PatientNo" Then
            lblSearch.Text = "Patient No :"
        ElseIf ddlSearch.SelectedItem.Value = "PatientName" Then
            lblSearch.Text = "Patient Name :"
        ElseIf ddlSearch.SelectedItem.Value = "BillNo" Then
            lblSearch.Text = "Bill No :"
        ElseIf ddlSearch.SelectedItem.Value = "ClaimNo" Then
            lblSearch.Text = "Claim # :"
        End If
    End Sub

End Class
