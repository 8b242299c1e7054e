Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits NS_DischargeRequest
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnRecNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnRecNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRecNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntype() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdntype = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdntype"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnHosDecimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnHosDecimal = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnHosDecimal"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnLoadGrid() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnLoadGrid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnLoadGrid"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = "Y"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnFocusControl() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnFocusControl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnFocusControl"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnorder() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnorder = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnorder"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTotDiscount() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidTotDiscount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotDiscount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTotPending() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidTotPending = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotPending"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTotWriteOff() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidTotWriteOff = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotWriteOff"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim ctrlDivTitle As HtmlGenericControl
        Dim ctrlProcessSearch As HtmlInputButton
        Dim ctrlNSCode As HtmlInputHidden
        Dim ctrlSearchBill, ctrlClear As Button
        Dim ctrlVerBillOnly As HtmlInputCheckBox
        Dim ctrlValidate As HtmlInputHidden
        Dim ctrlLabel3 As HtmlGenericControl
        Dim ctrlUpdatePanel2 As UpdatePanel
        Dim ctrlAttachment As HtmlButton
        Dim ctrlWithBill As HtmlInputCheckBox
        Dim ctrlDivMain As HtmlGenericControl
        Dim ctrlPrint, ctrlSave As HtmlInputButton
        Dim ctrlMsgButton, ctrlCancel As Button
        Dim ctrlCustomerCode, ctrlTDSPerc, ctrlRecSlNo As HiddenField
        Dim ctrlDecimal, ctrlRecNo, ctrlType As HtmlInputHidden
        Dim ctrlBatchNo As TextBox
        Dim ctrlHosDecimal, ctrlLoadGrid, ctrlFocusControl, ctrlOrder, ctrlTotDiscount, ctrlTotPending, ctrlTotWriteOff As HtmlInputHidden
        Dim ctrlSearchList As DropDownList
        Dim ctrlSearchLabel As Label
        Dim ctrlSearchText, ctrlFromDate, ctrlToDate As TextBox
        Dim ctrlNetworkSel As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctrlDivTitle = __BuildControldivtitle()
        parser.AddParsedSubObject(ctrlDivTitle)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivRightCloseButton"">" & vbCrLf & "                        <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"">" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        ctrlDivMain = __BuildControldivmain()
        parser.AddParsedSubObject(ctrlDivMain)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17808, 448, True))
        ctrlBatchNo = __BuildControltxtBatcNo()
        parser.AddParsedSubObject(ctrlBatchNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 12%;"">Search" & vbCrLf & "                                     "))
        ctrlSearchList = __BuildControlddlSearch()
        parser.AddParsedSubObject(ctrlSearchList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 17%; white-space: nowrap"">" & vbCrLf & "                                        <span>" & vbCrLf & "                                            "))
        ctrlSearchLabel = __BuildControllblSearch()
        parser.AddParsedSubObject(ctrlSearchLabel)
        parser.AddParsedSubObject(New LiteralControl("</span>" & vbCrLf & "                                        "))
        ctrlSearchText = __BuildControltxtSearch()
        parser.AddParsedSubObject(ctrlSearchText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 12%;"">From&nbsp"))
        ctrlFromDate = __BuildControltxtFDate()
        parser.AddParsedSubObject(ctrlFromDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">To&nbsp;"))
        ctrlToDate = __BuildControltxtTDate()
        parser.AddParsedSubObject(ctrlToDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18256, 830, True))
        ctrlNetworkSel = __BuildControldivNetworkSel()
        parser.AddParsedSubObject(ctrlNetworkSel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        ctrlProcessSearch = __BuildControlBTNprocessSearch()
        parser.AddParsedSubObject(ctrlProcessSearch)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        ctrlNSCode = __BuildControlhdnNSCode()
        parser.AddParsedSubObject(ctrlNSCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </img>" & vbCrLf & "                                        </span>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        ctrlSearchBill = __BuildControlbtnSearchBill()
        parser.AddParsedSubObject(ctrlSearchBill)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        ctrlClear = __BuildControlbtnClear()
        parser.AddParsedSubObject(ctrlClear)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        "))
        ctrlVerBillOnly = __BuildControlchkVerBillOnly()
        parser.AddParsedSubObject(ctrlVerBillOnly)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ctrlValidate = __BuildControlhdnValidate()
        parser.AddParsedSubObject(ctrlValidate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ctrlLabel3 = __BuildControlLabel3()
        parser.AddParsedSubObject(ctrlLabel3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & vbCrLf & "                            </table>" & vbCrLf & vbCrLf & "                        </div>" & vbCrLf & vbCrLf & vbCrLf & "                        "))
        ctrlUpdatePanel2 = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(ctrlUpdatePanel2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    <div class=""ToolDiv"" style=""position: fixed; bottom: -4px; left: 0px; width: 100%; padding: 10px; text-align: right; background-color: #dedddd; box-sizing: border-box; "">" & vbCrLf & "                       "))
        ctrlAttachment = __BuildControlbtnAttachment()
        parser.AddParsedSubObject(ctrlAttachment)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctrlWithBill = __BuildControlchkWithBill()
        parser.AddParsedSubObject(ctrlWithBill)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkWithBill"" style=""font-weight:bold;display:none;"" class=""chkprint"">Print With Bill</label>" & vbCrLf & "                    " & vbCrLf & "                         "))
        ctrlPrint = __BuildControlbtnPrint()
        parser.AddParsedSubObject(ctrlPrint)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlSave = __BuildControlbtSave()
        parser.AddParsedSubObject(ctrlSave)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlMsgButton = __BuildControlMsgButton()
        parser.AddParsedSubObject(ctrlMsgButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlCancel = __BuildControlbtnCancel()
        parser.AddParsedSubObject(ctrlCancel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19086, 302, True))
        ctrlCustomerCode = __BuildControlhdnCustomerCode()
        parser.AddParsedSubObject(ctrlCustomerCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlTDSPerc = __BuildControlhdnTDSPerc()
        parser.AddParsedSubObject(ctrlTDSPerc)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlRecSlNo = __BuildControlhdnRecSlNo()
        parser.AddParsedSubObject(ctrlRecSlNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlDecimal = __BuildControlhdndecimal()
        parser.AddParsedSubObject(ctrlDecimal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlRecNo = __BuildControlhdnRecNo()
        parser.AddParsedSubObject(ctrlRecNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlType = __BuildControlhdntype()
        parser.AddParsedSubObject(ctrlType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlHosDecimal = __BuildControlhdnHosDecimal()
        parser.AddParsedSubObject(ctrlHosDecimal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlLoadGrid = __BuildControlhdnLoadGrid()
        parser.AddParsedSubObject(ctrlLoadGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ctrlFocusControl = __BuildControlhdnFocusControl()
        parser.AddParsedSubObject(ctrlFocusControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
        ctrlOrder = __BuildControlhdnorder()
        parser.AddParsedSubObject(ctrlOrder)
        parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf & "                        <div style=""display: none;"">" & vbCrLf & "                            <iframe style=""width: 100%; box-sizing: border-box;"" id=""iFrameSettledBills""></iframe>" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
        ctrlTotDiscount = __BuildControlhidTotDiscount()
        parser.AddParsedSubObject(ctrlTotDiscount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          "))
        ctrlTotPending = __BuildControlhidTotPending()
        parser.AddParsedSubObject(ctrlTotPending)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ctrlTotWriteOff = __BuildControlhidTotWriteOff()
        parser.AddParsedSubObject(ctrlTotWriteOff)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btSave"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control109(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control110()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        Me.UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
        ctrl.ID = "UpdatePanel1"
        __BuildControl__control109(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDischargeRequest() As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        Me.DischargeRequest = form
        form.ID = "DischargeRequest"
        Dim ctrlCallingPageDivs As HtmlGenericControl
        Dim ctrlScriptManager As ScriptManager
        Dim ctrlLoadMessage As UpdateProgress
        Dim ctrlUpdatePanel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ctrlCallingPageDivs = __BuildControlCallingPageDivs()
        parser.AddParsedSubObject(ctrlCallingPageDivs)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ctrlScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(ctrlScriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ctrlLoadMessage = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(ctrlLoadMessage)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19388, 601, True))
        ctrlUpdatePanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(ctrlUpdatePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <!--SummaryDiv""-->" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As insurance_acknowledgedbatchprocessing_aspx)
        InitializeCulture()
        Dim form As HtmlForm = __BuildControlDischargeRequest()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(form)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 19989, 1827, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Module")))
        Me.WriteUTF8ResourceString(__w, 21816, 8587, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("TDSEdit")))
        Me.WriteUTF8ResourceString(__w, 30403, 27692, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
        __w.Write("' + '&IpNo=' + '")
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("IpNo")))
        __w.Write("' + '&DoCode=' + '")
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
        __w.Write("' + '&AdmitDate=' + '")
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
        Me.WriteUTF8ResourceString(__w, 58095, 34343, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("TDSEdit")))
        Me.WriteUTF8ResourceString(__w, 92438, 587, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("TDSEdit")))
        Me.WriteUTF8ResourceString(__w, 93025, 46341, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1266866909
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
