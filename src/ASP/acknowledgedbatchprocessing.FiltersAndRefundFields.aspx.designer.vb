Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    '''<summary>
    '''chkIp control.
    '''</summary>

    '''<summary>
    '''Label2 control.
    '''</summary>

    '''<summary>
    '''chkParmacy control.
    '''</summary>

    '''<summary>
    '''Label4 control.
    '''</summary>

    '''<summary>
    '''chkBilling control.
    '''</summary>

    '''<summary>
    '''Label5 control.
    '''</summary>

    '''<summary>
    '''divNetworkSel control.
    '''</summary>

    '''<summary>
    '''BTNprocessSearch control.
    '''</summary>

    '''<summary>
    '''hdnNSCode control.
    '''</summary>

    '''<summary>
    '''btnSearchBill control.
    '''</summary>

    '''<summary>
    '''btnClear control.
    '''</summary>

    '''<summary>
    '''chkVerBillOnly control.
    '''</summary>

    '''<summary>
    '''hdnValidate control.
    '''</summary>

    '''<summary>
    '''Label3 control.
    '''</summary>

    '''<summary>
    '''txt_refundCash control.
    '''</summary>

    '''<summary>
    '''txt_refunCheck control.
    '''</summary>

    '''<summary>
    '''txt_refunDD control.
    '''</summary>

    '''<summary>
    '''txt_refundCredit control.
    '''</summary>

    '''<summary>
    '''txt_refundTotal control.
    '''</summary>

    '''<summary>
    '''Cheque_DD_No control.
    '''</summary>

    '''<summary>
    '''txt_Cheque_DD_No control.
    '''</summary>

    '''<summary>
    '''Cheque_DD_Date control.
    '''</summary>

    '''<summary>
    '''txt_Cheque_DD_Date control.
    '''</summary>

    '''<summary>
    '''Account_No control.
    '''</summary>

    '''<summary>
    '''txt_Account_No control.
    '''</summary>

    '''<summary>
    '''Bank control.
    '''</summary>

    '''<summary>
    '''txt_Bank control.
    '''</summary>

    '''<summary>
    '''Label17 control.
    '''</summary>

    '''<summary>
    '''DropDownList_dep_bank control.
    '''</summary>

    '''<summary>
    '''lblRemarks control.
    '''</summary>

    '''<summary>
    '''txtRemarks control.
    '''</summary>

    '''<summary>
    '''btnRefundSave control.
    '''</summary>

    '''<summary>
    '''btnRefundClear control.
    '''</summary>

    '''<summary>
    '''btnRefundClose control.
    '''</summary>

    '''<summary>
    '''hdnrecpno control.
    '''</summary>

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkIp() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkIp = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chk2 checkboxStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkIp"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Label2 = ctrl
        ctrl.ID = "Label2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "label2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5px")
        CType(ctrl, IAttributeAccessor).SetAttribute("text", "IP")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            IP"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkParmacy() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkParmacy = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chk3 checkboxStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkParmacy"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel4() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Label4 = ctrl
        ctrl.ID = "Label4"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "label3")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            Pharmacy"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkBilling() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkBilling = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chk4 checkboxStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkBilling"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel5() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Label5 = ctrl
        ctrl.ID = "Label5"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "label4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5px")
        CType(ctrl, IAttributeAccessor).SetAttribute("text", "Billing")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            Billing"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivNetworkSel() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divNetworkSel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divNetworkSel"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "  divNetworkSel")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "outline: none; left: 9px; border-left-width: 2px; border-left-style: solid; border-left-color: rgb(223, 223, 223); background-color: #DFDFDF; padding-top: 2px; display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <p>" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlchkOp())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlLabel1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </p>" & vbCrLf & "                                                    <p>" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlchkIp())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlLabel2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </p>" & vbCrLf & "                                                    <p>" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlchkParmacy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlLabel4())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </p>" & vbCrLf & "                                                    <p>" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlchkBilling())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControlLabel5())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11700, 340, True))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBTNprocessSearch() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        BTNprocessSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "BTNprocessSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "21")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.Value = "button"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnNSCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnNSCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnNSCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearchBill() As Button
        Dim ctrl As New Button()
        btnSearchBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearchBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Search"
        ctrl.TabIndex = 21
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As Button
        Dim ctrl As New Button()
        btnClear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnClear"
        ctrl.CssClass = "NewButton"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.TabIndex = 22
        ctrl.Text = "Clear"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkVerBillOnly() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkVerBillOnly = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chk5 checkboxStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkVerBillOnly"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "23")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ValidateSelection();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnValidate() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnValidate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnValidate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel3() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Label3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
        ctrl.ID = "Label3"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
        CType(ctrl, IAttributeAccessor).SetAttribute("for", "chkVerBillOnly")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Verified Bills"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_refundCash() As TextBox
        Dim ctrl As New TextBox()
        txt_refundCash = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_refundCash"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cash")
        ctrl.ToolTip = "Cash"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_refunCheck() As TextBox
        Dim ctrl As New TextBox()
        txt_refunCheck = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_refunCheck"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cheque")
        ctrl.ToolTip = "Cheque"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_refunDD() As TextBox
        Dim ctrl As New TextBox()
        txt_refunDD = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_refunDD"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD")
        ctrl.ToolTip = "DD"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_refundCredit() As TextBox
        Dim ctrl As New TextBox()
        txt_refundCredit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_refundCredit"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 95%")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Credit Card")
        ctrl.ToolTip = "Credit Card"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_refundTotal() As TextBox
        Dim ctrl As New TextBox()
        txt_refundTotal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_refundTotal"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 95%; font-size: 12px; font-weight: bold")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Refund Total ")
        ctrl.ToolTip = "Refund Total "
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheque_DD_No() As Label
        Dim ctrl As New Label()
        Cheque_DD_No = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Cheque_DD_No"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Cheque/DD/Card/Reference #"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_Cheque_DD_No() As TextBox
        Dim ctrl As New TextBox()
        txt_Cheque_DD_No = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_Cheque_DD_No"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event)")
        ctrl.MaxLength = 15
        ctrl.Width = New Unit(70.0R, UnitType.Percentage)
        ctrl.TabIndex = 18
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheque_DD_Date() As Label
        Dim ctrl As New Label()
        Cheque_DD_Date = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Cheque_DD_Date"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Cheque/DD/Card Expiry/Reference Date"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_Cheque_DD_Date() As TextBox
        Dim ctrl As New TextBox()
        txt_Cheque_DD_Date = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_Cheque_DD_Date"
        ctrl.Width = New Unit(70.0R, UnitType.Percentage)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAccount_No() As Label
        Dim ctrl As New Label()
        Account_No = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Account_No"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Account No"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_Account_No() As TextBox
        Dim ctrl As New TextBox()
        txt_Account_No = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_Account_No"
        ctrl.MaxLength = 15
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.CssClass = "Cheque "
        ctrl.Width = New Unit(70.0R, UnitType.Percentage)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBank() As Label
        Dim ctrl As New Label()
        Bank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Bank"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Bank"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxt_Bank() As TextBox
        Dim ctrl As New TextBox()
        txt_Bank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txt_Bank"
        ctrl.MaxLength = 15
        ctrl.Width = New Unit(70.0R, UnitType.Percentage)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel17() As Label
        Dim ctrl As New Label()
        Label17 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label17"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Amount Releasing Bank"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownList_dep_bank() As DropDownList
        Dim ctrl As New DropDownList()
        DropDownList_dep_bank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropDownList_dep_bank"
        ctrl.Width = New Unit(74.0R, UnitType.Percentage)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblRemarks() As Label
        Dim ctrl As New Label()
        lblRemarks = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Remarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "vertical-align:top;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRemarks() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtRemarks = ctrl
        ctrl.ID = "txtRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left:5px;width:82%;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnRefundSave() As Button
        Dim ctrl As New Button()
        btnRefundSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnRefundSave"
        ctrl.Text = "Refund"
        CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 25px; width: 100px;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnRefundClear() As Button
        Dim ctrl As New Button()
        btnRefundClear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnRefundClear"
        ctrl.Text = "Clear"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 25px; width: 100px;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnRefundClose() As Button
        Dim ctrl As New Button()
        btnRefundClose = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnRefundClose"
        ctrl.Text = "Close"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 25px; width: 100px; margin-right: 10px;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnrecpno() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnrecpno = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnrecpno"
        Return ctrl
    End Function
End Class
End Namespace
