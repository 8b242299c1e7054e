Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    '''<summary>
    '''lblchequedate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtChequeDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Label12 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtTransferDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Labelacno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Label13 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtRefNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblbankcapt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtBank control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Labelswmch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''ddlSwipe control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Label14 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''ddlBanks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''btnclearpay control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divcollection control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''divmain control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtBatcNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''ddlSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''lblSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtFDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''txtTDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''chkOp control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''Label1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    <DebuggerNonUserCode()>
    Private Function __BuildControllblchequedate() As Label
        Dim __ctrl As New Label()
        Me.lblchequedate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblchequedate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Cheque/DD/Card Expiry/Reference Date"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtChequeDate() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtChequeDate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtChequeDate"
        __ctrl.TabIndex = 31S
        __ctrl.CssClass = "Cheque Mandatory"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel12() As Label
        Dim __ctrl As New Label()
        Me.Label12 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label12"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Bank Transfer Date"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTransferDate() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtTransferDate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtTransferDate"
        __ctrl.CssClass = "Mandatory Transfer"
        __ctrl.TabIndex = 32S
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelacno() As Label
        Dim __ctrl As New Label()
        Me.Labelacno = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Labelacno"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Account No"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAccNo() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtAccNo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtAccNo"
        __ctrl.TabIndex = 33S
        __ctrl.MaxLength = 15
        CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        __ctrl.CssClass = "Cheque "
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel13() As Label
        Dim __ctrl As New Label()
        Me.Label13 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label13"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Reference No"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRefNo() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtRefNo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtRefNo"
        __ctrl.MaxLength = 15
        CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "valid(this)")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onblur", "valid(this)")
        __ctrl.CssClass = "Mandatory Transfer"
        __ctrl.TabIndex = 34S
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblbankcapt() As Label
        Dim __ctrl As New Label()
        Me.lblbankcapt = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblbankcapt"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Bank"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBank() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtBank = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtBank"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event)")
        __ctrl.MaxLength = 25
        __ctrl.TabIndex = 35S
        __ctrl.CssClass = "bank Mandatory"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelswmch() As Label
        Dim __ctrl As New Label()
        Me.Labelswmch = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Labelswmch"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Swiping machine"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlSwipe() As DropDownList
        Dim __ctrl As New DropDownList()
        Me.ddlSwipe = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ddlSwipe"
        __ctrl.CssClass = " Credit Mandatory"
        __ctrl.Width = New Unit(152.0R, UnitType.Pixel)
        __ctrl.TabIndex = 36S
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel14() As Label
        Dim __ctrl As New Label()
        Me.Label14 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label14"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "lblcash")
        __ctrl.Text = "Amount Releasing Bank"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlBanks() As DropDownList
        Dim __ctrl As New DropDownList()
        Me.ddlBanks = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ddlBanks"
        __ctrl.TabIndex = 37S
        __ctrl.CssClass = "bank  Mandatory"
        __ctrl.Width = New Unit(153.0R, UnitType.Pixel)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnclearpay() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton()
        Me.btnclearpay = __ctrl
        __ctrl.ID = "btnclearpay"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "38")
        __ctrl.Value = "Clear"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 0px; padding: 0px 10px 0px 5px; width: 90px; height: 25px; top: 5px; left: 0px;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivcollection() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.divcollection = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divcash")
        __ctrl.ID = "divcollection"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 45% !important;")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5691, 353, True))
        Dim ctlTxtCash As TextBox = Me.__BuildControltxtCash()
        __parser.AddParsedSubObject(ctlTxtCash)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlTxtCheque As TextBox = Me.__BuildControltxtCheque()
        __parser.AddParsedSubObject(ctlTxtCheque)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlTxtDD As TextBox = Me.__BuildControltxtDD()
        __parser.AddParsedSubObject(ctlTxtDD)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlTxtCredit As TextBox = Me.__BuildControltxtCredit()
        __parser.AddParsedSubObject(ctlTxtCredit)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlTxtTransfer As TextBox = Me.__BuildControltxtTransfer()
        __parser.AddParsedSubObject(ctlTxtTransfer)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6044, 348, True))
        Dim ctlLblchkddno As Label = Me.__BuildControlLblchkddno()
        __parser.AddParsedSubObject(ctlLblchkddno)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td class=""style1"" style=""text-align: center"">" & vbCrLf & "                                                "))
        Dim ctlTxtChequeNo As TextBox = Me.__BuildControltxtChequeNo()
        __parser.AddParsedSubObject(ctlTxtChequeNo)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlLabelbpayment As Label = Me.__BuildControlLabelbpayment()
        __parser.AddParsedSubObject(ctlLabelbpayment)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"">" & vbCrLf & vbCrLf & "                                                "))
        Dim ctlDdlBankpayment As DropDownList = Me.__BuildControlddl_bankpayment()
        __parser.AddParsedSubObject(ctlDdlBankpayment)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlLblchequedate As Label = Me.__BuildControllblchequedate()
        __parser.AddParsedSubObject(ctlLblchequedate)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"" class=""style1"">" & vbCrLf & "                                                "))
        Dim ctlTxtChequeDate As TextBox = Me.__BuildControltxtChequeDate()
        __parser.AddParsedSubObject(ctlTxtChequeDate)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlLabel12 As Label = Me.__BuildControlLabel12()
        __parser.AddParsedSubObject(ctlLabel12)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"">" & vbCrLf & "                                                "))
        Dim ctlTxtTransferDate As TextBox = Me.__BuildControltxtTransferDate()
        __parser.AddParsedSubObject(ctlTxtTransferDate)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6392, 259, True))
        Dim ctlLabelacno As Label = Me.__BuildControlLabelacno()
        __parser.AddParsedSubObject(ctlLabelacno)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                "))
        Dim ctlTxtAccNo As TextBox = Me.__BuildControltxtAccNo()
        __parser.AddParsedSubObject(ctlTxtAccNo)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                "))
        Dim ctlLabel13 As Label = Me.__BuildControlLabel13()
        __parser.AddParsedSubObject(ctlLabel13)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"">" & vbCrLf & "                                                "))
        Dim ctlTxtRefNo As TextBox = Me.__BuildControltxtRefNo()
        __parser.AddParsedSubObject(ctlTxtRefNo)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6651, 261, True))
        Dim ctlLblbankcapt As Label = Me.__BuildControllblbankcapt()
        __parser.AddParsedSubObject(ctlLblbankcapt)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                "))
        Dim ctlTxtBank As TextBox = Me.__BuildControltxtBank()
        __parser.AddParsedSubObject(ctlTxtBank)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td class=""style2"">" & vbCrLf & "                                                "))
        Dim ctlLabelswmch As Label = Me.__BuildControlLabelswmch()
        __parser.AddParsedSubObject(ctlLabelswmch)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"">" & vbCrLf & vbCrLf & "                                                "))
        Dim ctlDdlSwipe As DropDownList = Me.__BuildControlddlSwipe()
        __parser.AddParsedSubObject(ctlDdlSwipe)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6912, 263, True))
        Dim ctlLabel14 As Label = Me.__BuildControlLabel14()
        __parser.AddParsedSubObject(ctlLabel14)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                "))
        Dim ctlDdlBanks As DropDownList = Me.__BuildControlddlBanks()
        __parser.AddParsedSubObject(ctlDdlBanks)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td class=""style2""></td>" & vbCrLf & "                                            <td style=""text-align: right"">" & vbCrLf & "                                                "))
        Dim ctlBtnclearpay As HtmlInputButton = Me.__BuildControlbtnclearpay()
        __parser.AddParsedSubObject(ctlBtnclearpay)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivmain() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.divmain = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        __ctrl.ID = "divmain"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "box-sizing: border-box;")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim ctlDivreceipt As HtmlGenericControl = Me.__BuildControldivreceipt()
        __parser.AddParsedSubObject(ctlDivreceipt)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7175, 779, True))
        Dim ctlTxtRecieptNo As HtmlGenericControl = Me.__BuildControltxtRecieptNo()
        __parser.AddParsedSubObject(ctlTxtRecieptNo)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7954, 460, True))
        Dim ctlTxtRecDate As HtmlInputText = Me.__BuildControltxtRecDate()
        __parser.AddParsedSubObject(ctlTxtRecDate)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim ctlDivLblRecDate As HtmlGenericControl = Me.__BuildControldivLbl_RecDate()
        __parser.AddParsedSubObject(ctlDivLblRecDate)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8414, 628, True))
        Dim ctlTxtCustomer As HtmlInputText = Me.__BuildControltxtCustomer()
        __parser.AddParsedSubObject(ctlTxtCustomer)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                   " & vbCrLf & "                                               " & vbCrLf & "                                                    "))
        Dim ctlDivLblCustName As TextBox = Me.__BuildControldivLbl_CustName()
        __parser.AddParsedSubObject(ctlDivLblCustName)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9042, 492, True))
        Dim ctlDivLblDisCategory As HtmlInputText = Me.__BuildControldivLbl_DisCategory()
        __parser.AddParsedSubObject(ctlDivLblDisCategory)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim ctlHdnDiscCategory As HtmlInputHidden = Me.__BuildControlhdnDiscCategory()
        __parser.AddParsedSubObject(ctlHdnDiscCategory)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9534, 494, True))
        Dim ctlDivLblDisAuthority As HtmlInputText = Me.__BuildControldivLbl_DisAuthority()
        __parser.AddParsedSubObject(ctlDivLblDisAuthority)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim ctlHdnDisAuthority As HtmlInputHidden = Me.__BuildControlhdnDisAuthority()
        __parser.AddParsedSubObject(ctlHdnDisAuthority)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            "))
        Dim ctlTrPatient As HtmlTableRow = Me.__BuildControltrPatient()
        __parser.AddParsedSubObject(ctlTrPatient)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10028, 426, True))
        Dim ctlLblTotal As Label = Me.__BuildControllblTotal()
        __parser.AddParsedSubObject(ctlLblTotal)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & vbCrLf & "                                                    "))
        Dim ctlDivLblTotalColl As Label = Me.__BuildControldivLbl_TotalColl()
        __parser.AddParsedSubObject(ctlDivLblTotalColl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim ctlHidRefundAmt As HtmlInputHidden = Me.__BuildControlhidRefundAmt()
        __parser.AddParsedSubObject(ctlHidRefundAmt)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10454, 314, True))
        Dim ctlLblBalance As Label = Me.__BuildControllblBalance()
        __parser.AddParsedSubObject(ctlLblBalance)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                                    "))
        Dim ctlDivLblTotalBalance As Label = Me.__BuildControldivLbl_TotalBalance()
        __parser.AddParsedSubObject(ctlDivLblTotalBalance)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10768, 387, True))
        Dim ctlRefundButton As Button = Me.__BuildControlRefundButton()
        __parser.AddParsedSubObject(ctlRefundButton)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11155, 545, True))
        Dim ctlDivAmtsettled As HtmlGenericControl = Me.__BuildControldivAmtsettled()
        __parser.AddParsedSubObject(ctlDivAmtsettled)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                            "))
        Dim ctlDivcollection As HtmlGenericControl = Me.__BuildControldivcollection()
        __parser.AddParsedSubObject(ctlDivcollection)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                    "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBatcNo() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtBatcNo = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtBatcNo"
        __ctrl.MaxLength = 10
        __ctrl.TabIndex = 15S
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 55%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Value = "BillNo"
        __ctrl.Text = "Bill #"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Value = "PatientNo"
        __ctrl.Text = "Patient ID"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Value = "PatientName"
        __ctrl.Text = "Patient Name"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Value = "ClaimNo"
        __ctrl.Text = "Claim #"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control8()
        __ctrl.Add(item1)
        Dim item2 As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(item2)
        Dim item3 As ListItem = Me.__BuildControl__control10()
        __ctrl.Add(item3)
        Dim item4 As ListItem = Me.__BuildControl__control11()
        __ctrl.Add(item4)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlSearch() As DropDownList
        Dim __ctrl As New DropDownList()
        Me.ddlSearch = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ddlSearch"
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 55%;")
        __ctrl.TabIndex = 16S
        Me.__BuildControl__control7(__ctrl.Items)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblSearch() As Label
        Dim __ctrl As New Label()
        Me.lblSearch = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblSearch"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtSearch = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtSearch"
        __ctrl.MaxLength = 10
        __ctrl.TabIndex = 17S
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 45%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFDate() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtFDate = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtFDate"
        __ctrl.TabIndex = 18S
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 60%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTDate() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtTDate = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtTDate"
        __ctrl.TabIndex = 19S
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 70%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOp() As HtmlInputCheckBox
        Dim __ctrl As New HtmlInputCheckBox()
        Me.chkOp = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "chk1 checkboxStyle")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkOp"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("label")
        Me.Label1 = __ctrl
        __ctrl.ID = "Label1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "label1")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 5px")
        CType(__ctrl, IAttributeAccessor).SetAttribute("text", "OP")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            OP"))
        Return __ctrl
    End Function
End Class
End Namespace
