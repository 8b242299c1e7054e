Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    '''<summary>
    '''hdnDiscCategory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divLbl_DisAuthority control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnDisAuthority control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divpatientID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''trPatient control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divLbl_TotalColl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hidRefundAmt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblBalance control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divLbl_TotalBalance control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''RefundButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblRecNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtTTotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTTotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTBill control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTBill control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTDiscount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTWrite control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTExtra control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTPending control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnTTDS control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''hdnbillno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTDiscount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTWrite control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTDS control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTPending control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblTExtra control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblWarning control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divAmtsettled control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtCash control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtCheque control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtDD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtCredit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtTransfer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Lblchkddno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtChequeNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Labelbpayment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''ddl_bankpayment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnDiscCategory() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnDiscCategory = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDiscCategory"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_DisAuthority() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.divLbl_DisAuthority = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "divLbl_DisAuthority"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 DivText")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnDisAuthority() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnDisAuthority = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDisAuthority"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Patient" & vbCrLf & "                                                "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivpatientID() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divpatientID = ctrl
        ctrl.ID = "divpatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "14")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 DivText")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim patientDiv As HtmlGenericControl = Me.__BuildControldivpatientID()
        parser.AddParsedSubObject(patientDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                   " & vbCrLf & "                                                "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = Me.__BuildControl__control5()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control6()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrPatient() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        Me.trPatient = ctrl
        ctrl.ID = "trPatient"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
        Me.__BuildControl__control4(ctrl.Cells)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTotal() As Label
        Dim ctrl As Label = New Label()
        Me.lblTotal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "Total Collection"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold !important;")
        ctrl.ID = "lblTotal"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_TotalColl() As Label
        Dim ctrl As Label = New Label()
        Me.divLbl_TotalColl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "BGValue"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: center; line-height: 35px; border: none; margin-top: 0px;")
        ctrl.ID = "divLbl_TotalColl"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidRefundAmt() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidRefundAmt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRefundAmt"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBalance() As Label
        Dim ctrl As Label = New Label()
        Me.lblBalance = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "Balance"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold !important;")
        ctrl.ID = "lblBalance"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_TotalBalance() As Label
        Dim ctrl As Label = New Label()
        Me.divLbl_TotalBalance = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "BGValue"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: center; line-height: 35px; border: none; margin-top: 0px;")
        ctrl.ID = "divLbl_TotalBalance"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRefundButton() As Button
        Dim ctrl As Button = New Button()
        Me.RefundButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RefundButton"
        ctrl.Text = "Refund"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;float:left; padding:2px;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblRecNo() As Label
        Dim ctrl As Label = New Label()
        Me.lblRecNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        ctrl.ID = "lblRecNo"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTTotal() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtTTotal = ctrl
        ctrl.ID = "txtTTotal"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BGValue lblDecimal")
        ctrl.Name = "grdBatch$ctl02$txtExtra5"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Size = 20
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; box-shadow: none; outline: none; text-align: right; float: right; border: none;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTTotal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTTotal = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTTotal"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTBill() As Label
        Dim ctrl As Label = New Label()
        Me.lblTBill = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "BBValue lblDecimal"
        ctrl.ID = "lblTBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTBill() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTBill = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTBill"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTDiscount() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTDiscount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTDiscount"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTWrite() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTWrite = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTWrite"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTExtra() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTExtra = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTExtra"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTPending() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTPending = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTPending"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTTDS() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnTTDS = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTTDS"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnbillno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnbillno = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnbillno"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTDiscount() As Label
        Dim ctrl As Label = New Label()
        Me.lblTDiscount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTDiscount"
        ctrl.CssClass = "BBValue lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTWrite() As Label
        Dim ctrl As Label = New Label()
        Me.lblTWrite = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTWrite"
        ctrl.CssClass = "BBValue lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTDS() As Label
        Dim ctrl As Label = New Label()
        Me.lblTDS = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTDS"
        ctrl.CssClass = "BBValue lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTPending() As Label
        Dim ctrl As Label = New Label()
        Me.lblTPending = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTPending"
        ctrl.CssClass = "BBValue lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTExtra() As Label
        Dim ctrl As Label = New Label()
        Me.lblTExtra = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTExtra"
        ctrl.CssClass = "BBValue lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; float: right;")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblWarning() As Label
        Dim ctrl As Label = New Label()
        Me.lblWarning = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "float: right; color: red; font-size: 12px; text-transform: capitalize; font-weight: bold; margin-top: 10px; margin-right: 5px;")
        ctrl.ID = "lblWarning"
        ctrl.Text = ""
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivAmtsettled() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divAmtsettled = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_rht LGBorder")
        ctrl.ID = "divAmtsettled"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100% !important;box-sizing: border-box;float: none;height:  100%;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""width: 100%; "">" & vbCrLf & "                                                <h2 style=""margin-top: 0px"">Amount settled" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControllblRecNo())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1148, 3806, True))
        parser.AddParsedSubObject(Me.__BuildControltxtTTotal())
        parser.AddParsedSubObject(New LiteralControl("</input>" & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTTotal())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%"">" & vbCrLf & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControllblTBill())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTBill())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTDiscount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTWrite())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTExtra())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTPending())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnTTDS())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControlhdnbillno())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4954, 259, True))
        parser.AddParsedSubObject(Me.__BuildControllblTDiscount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%"">" & vbCrLf & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControllblTWrite())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%"">" & vbCrLf & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControllblTDS())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%; display: none;"">" & vbCrLf & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControllblTPending())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%"">" & vbCrLf & vbCrLf & "                                                            "))
        parser.AddParsedSubObject(Me.__BuildControllblTExtra())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5213, 478, True))
        parser.AddParsedSubObject(Me.__BuildControllblWarning())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCash() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtCash = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCash"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 100px")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cash")
        ctrl.ToolTip = "Cash"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        ctrl.TabIndex = 24S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCheque() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtCheque = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCheque"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 100px")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cheque")
        ctrl.ToolTip = "Cheque"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        ctrl.TabIndex = 25S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDD() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtDD = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDD"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 100px")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD")
        ctrl.ToolTip = "DD"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        ctrl.TabIndex = 26S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCredit() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtCredit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCredit"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 100px")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Credit Card")
        ctrl.ToolTip = "Credit Card"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        ctrl.TabIndex = 27S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTransfer() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtTransfer = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTransfer"
        ctrl.CssClass = "lblDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right; margin-top: -2px; width: 100px")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bank Transfer")
        ctrl.ToolTip = "Bank Transfer"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 10
        ctrl.TabIndex = 28S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLblchkddno() As Label
        Dim ctrl As Label = New Label()
        Me.Lblchkddno = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Lblchkddno"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Cheque/DD/Card/Reference #"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtChequeNo() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtChequeNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtChequeNo"
        ctrl.MaxLength = 15
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.CssClass = "Cheque Mandatory"
        ctrl.TabIndex = 29S
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelbpayment() As Label
        Dim ctrl As Label = New Label()
        Me.Labelbpayment = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Labelbpayment"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        ctrl.Text = "Bank Payment"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddl_bankpayment() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.ddl_bankpayment = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddl_bankpayment"
        ctrl.TabIndex = 30S
        ctrl.CssClass = "Mandatory Transfer"
        ctrl.Width = New Unit(153.0, UnitType.Pixel)
        Return ctrl
    End Function
End Class
End Namespace
