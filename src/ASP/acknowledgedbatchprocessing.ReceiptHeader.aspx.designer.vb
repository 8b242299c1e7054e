Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits NS_DischargeRequest

    ' The markup says AutoEventWireup="false": Page_Load runs only through its Handles clause.
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlCallingPageDivs() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("iframe")
        Me.CallingPageDivs = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "CallingPageDivs"
        ctrl.ClientIDMode = ClientIDMode.Static
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; width: 700px; height: 700px;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        ctrl.AsyncPostBackTimeout = 2500
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control111(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        Me.divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control111))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivtitle() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divtitle = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
        ctrl.ID = "divtitle"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       Credit Bill Settlement" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRecNo() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtRecNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRecNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event)")
        ctrl.TabIndex = 1S
        ctrl.MaxLength = 25
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 85%;")
        ctrl.CssClass = "Mandatory"
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRFDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtRFDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRFDate"
        ctrl.TabIndex = 3S
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 67%;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRTDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtRTDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRTDate"
        ctrl.TabIndex = 4S
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 75%;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkWithbills() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkWithbills = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chk5 checkboxStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkWithbills"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblwithbills() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        Me.lblwithbills = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblwithbills"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            With Bills"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As Button = New Button()
        Me.btnSearch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px; display: none;")
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Search [Alt+R]"
        ctrl.TabIndex = 7S
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearchDummy() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnSearchDummy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSearchDummy"
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "7")
        ctrl.Value = "Search [Alt+R]"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAllReceipt() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkAllReceipt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAllReceipt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCounter() As Label
        Dim ctrl As Label = New Label()
        Me.lblCounter = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCounter"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-radius: 0px; cursor: pointer; display: normal; font-weight: bold;")
        ctrl.CssClass = ""
        ctrl.Text = "Select Counter"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDiscount() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnDiscount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDiscount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdn_decimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdn_decimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_decimal"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDecimalVal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnDecimalVal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDecimalVal"
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnWriteOffLimit() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnWriteOffLimit = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnWriteOffLimit"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnWriteOffLimitFlag() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnWriteOffLimitFlag = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnWriteOffLimitFlag"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnRFDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnRFDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRFDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnRTDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnRTDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRTDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnverifybills() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnverifybills = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnverifybills"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCounterCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnCounterCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnCounterCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCounter() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnCounter = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnCounter"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntotalamt() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdntotalamt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdntotalamt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidgrdid() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidgrdid = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidgrdid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnmhcode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnmhcode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnmhcode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdn_url() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdn_url = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_url"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPatientNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnPatientNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPatientNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnUserShift() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnUserShift = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnUserShift"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnWriteOffRcptflag() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnWriteOffRcptflag = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnWriteOffRcptflag"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivreceipt() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divreceipt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " ")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 3px; width: 100%; background-color: #dfdfdf; color: black; box-sizing: border-box; border-bottom: 1px solid #DDD9D9;")
        ctrl.ID = "divreceipt"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(New LiteralControl("<table style=""font-family:Tahoma;font-size: 12.5px;width: 100%; margin-bottom:1px"" >" & vbCrLf & "    <tr>" & vbCrLf & "        <td>RF/Receipt No<b> </b>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControltxtRecNo())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td>RF/Receipt Date<b> </b>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControltxtRFDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td><b>To</b>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControltxtRTDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlchkWithbills())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControllblwithbills())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSearchDummy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            <div class=""spacing"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlchkAllReceipt())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <label for=""chkAllReceipt"">Receipt from all counters</label>" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControllblCounter())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnDiscount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdn_decimal())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnDecimalVal())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnWriteOffLimit())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnWriteOffLimitFlag())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnRFDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnRTDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnverifybills())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnCounterCode())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnCounter())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdntotalamt())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhidgrdid())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnmhcode())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdn_url())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnPatientNo())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnUserShift())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnWriteOffRcptflag())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRecieptNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.txtRecieptNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtRecieptNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 DivText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%!important")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRecDate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtRecDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRecDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "10")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; width: 100%!important")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_RecDate() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divLbl_RecDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divLbl_RecDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 DivText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%!important")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomer() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtCustomer = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtCustomer"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "valid(this)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onblur", "valid(this)")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-left: 3px solid red !important; width: 89%; display: none")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "11")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_CustName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.divLbl_CustName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "divLbl_CustName"
        ctrl.CssClass = "bedshift_popup_txt2 DivText"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLbl_DisCategory() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.divLbl_DisCategory = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 DivText")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "13")
        ctrl.ID = "divLbl_DisCategory"
        Return ctrl
    End Function
End Class
End Namespace
