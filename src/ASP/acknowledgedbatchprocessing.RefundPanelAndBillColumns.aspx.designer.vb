Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivRefund() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divRefund = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "divcashRefund")
        __ctrl.ID = "divRefund"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100% !important;")

        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        '
        '<literal>
        '
        Dim __ctrl0 As Global.System.Web.UI.LiteralControl
        __ctrl0 = Me.CreateResourceBasedLiteralControl(12040, 1770, True)
        __parser.AddParsedSubObject(__ctrl0)

        '
        'txt_refundCash
        '
        Dim __ctrl1 As Global.System.Web.UI.WebControls.TextBox
        __ctrl1 = Me.__BuildControltxt_refundCash()
        __parser.AddParsedSubObject(__ctrl1)

        '
        '<literal>
        '
        Dim __ctrl2 As Global.System.Web.UI.LiteralControl
        __ctrl2 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & vbCrLf & "                                                        <td style=""width: 20%;"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl2)

        '
        'txt_refunCheck
        '
        Dim __ctrl3 As Global.System.Web.UI.WebControls.TextBox
        __ctrl3 = Me.__BuildControltxt_refunCheck()
        __parser.AddParsedSubObject(__ctrl3)

        '
        '<literal>
        '
        Dim __ctrl4 As Global.System.Web.UI.LiteralControl
        __ctrl4 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & vbCrLf & "                                                        <td style=""width: 20%;"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl4)

        '
        'txt_refunDD
        '
        Dim __ctrl5 As Global.System.Web.UI.WebControls.TextBox
        __ctrl5 = Me.__BuildControltxt_refunDD()
        __parser.AddParsedSubObject(__ctrl5)

        '
        '<literal>
        '
        Dim __ctrl6 As Global.System.Web.UI.LiteralControl
        __ctrl6 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & vbCrLf & "                                                        <td style=""width: 18%;"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl6)

        '
        'txt_refundCredit
        '
        Dim __ctrl7 As Global.System.Web.UI.WebControls.TextBox
        __ctrl7 = Me.__BuildControltxt_refundCredit()
        __parser.AddParsedSubObject(__ctrl7)

        '
        '<literal>
        '
        Dim __ctrl8 As Global.System.Web.UI.LiteralControl
        __ctrl8 = Me.CreateResourceBasedLiteralControl(13810, 297, True)
        __parser.AddParsedSubObject(__ctrl8)

        '
        'txt_refundTotal
        '
        Dim __ctrl9 As Global.System.Web.UI.WebControls.TextBox
        __ctrl9 = Me.__BuildControltxt_refundTotal()
        __parser.AddParsedSubObject(__ctrl9)

        '
        '<literal>
        '
        Dim __ctrl10 As Global.System.Web.UI.LiteralControl
        __ctrl10 = Me.CreateResourceBasedLiteralControl(14107, 432, True)
        __parser.AddParsedSubObject(__ctrl10)

        '
        'Cheque_DD_No
        '
        Dim __ctrl11 As Global.System.Web.UI.WebControls.Label
        __ctrl11 = Me.__BuildControlCheque_DD_No()
        __parser.AddParsedSubObject(__ctrl11)

        '
        '<literal>
        '
        Dim __ctrl12 As Global.System.Web.UI.LiteralControl
        __ctrl12 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td class=""style1"" style=""text-align: center;"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl12)

        '
        'txt_Cheque_DD_No
        '
        Dim __ctrl13 As Global.System.Web.UI.WebControls.TextBox
        __ctrl13 = Me.__BuildControltxt_Cheque_DD_No()
        __parser.AddParsedSubObject(__ctrl13)

        '
        '<literal>
        '
        Dim __ctrl14 As Global.System.Web.UI.LiteralControl
        __ctrl14 = Me.CreateResourceBasedLiteralControl(14539, 310, True)
        __parser.AddParsedSubObject(__ctrl14)

        '
        'Cheque_DD_Date
        '
        Dim __ctrl15 As Global.System.Web.UI.WebControls.Label
        __ctrl15 = Me.__BuildControlCheque_DD_Date()
        __parser.AddParsedSubObject(__ctrl15)

        '
        '<literal>
        '
        Dim __ctrl16 As Global.System.Web.UI.LiteralControl
        __ctrl16 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: center"" class=""style1"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl16)

        '
        'txt_Cheque_DD_Date
        '
        Dim __ctrl17 As Global.System.Web.UI.WebControls.TextBox
        __ctrl17 = Me.__BuildControltxt_Cheque_DD_Date()
        __parser.AddParsedSubObject(__ctrl17)

        '
        '<literal>
        '
        Dim __ctrl18 As Global.System.Web.UI.LiteralControl
        __ctrl18 = Me.CreateResourceBasedLiteralControl(14849, 321, True)
        __parser.AddParsedSubObject(__ctrl18)

        '
        'Account_No
        '
        Dim __ctrl19 As Global.System.Web.UI.WebControls.Label
        __ctrl19 = Me.__BuildControlAccount_No()
        __parser.AddParsedSubObject(__ctrl19)

        '
        '<literal>
        '
        Dim __ctrl20 As Global.System.Web.UI.LiteralControl
        __ctrl20 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl20)

        '
        'txt_Account_No
        '
        Dim __ctrl21 As Global.System.Web.UI.WebControls.TextBox
        __ctrl21 = Me.__BuildControltxt_Account_No()
        __parser.AddParsedSubObject(__ctrl21)

        '
        '<literal>
        '
        Dim __ctrl22 As Global.System.Web.UI.LiteralControl
        __ctrl22 = Me.CreateResourceBasedLiteralControl(15170, 325, True)
        __parser.AddParsedSubObject(__ctrl22)

        '
        'Bank
        '
        Dim __ctrl23 As Global.System.Web.UI.WebControls.Label
        __ctrl23 = Me.__BuildControlBank()
        __parser.AddParsedSubObject(__ctrl23)

        '
        '<literal>
        '
        Dim __ctrl24 As Global.System.Web.UI.LiteralControl
        __ctrl24 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl24)

        '
        'txt_Bank
        '
        Dim __ctrl25 As Global.System.Web.UI.WebControls.TextBox
        __ctrl25 = Me.__BuildControltxt_Bank()
        __parser.AddParsedSubObject(__ctrl25)

        '
        '<literal>
        '
        Dim __ctrl26 As Global.System.Web.UI.LiteralControl
        __ctrl26 = Me.CreateResourceBasedLiteralControl(15495, 398, True)
        __parser.AddParsedSubObject(__ctrl26)

        '
        'Label17
        '
        Dim __ctrl27 As Global.System.Web.UI.WebControls.Label
        __ctrl27 = Me.__BuildControlLabel17()
        __parser.AddParsedSubObject(__ctrl27)

        '
        '<literal>
        '
        Dim __ctrl28 As Global.System.Web.UI.LiteralControl
        __ctrl28 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: center"" class=""style3"">" & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl28)

        '
        'DropDownList_dep_bank
        '
        Dim __ctrl29 As Global.System.Web.UI.WebControls.DropDownList
        __ctrl29 = Me.__BuildControlDropDownList_dep_bank()
        __parser.AddParsedSubObject(__ctrl29)

        '
        '<literal>
        '
        Dim __ctrl30 As Global.System.Web.UI.LiteralControl
        __ctrl30 = Me.CreateResourceBasedLiteralControl(15893, 508, True)
        __parser.AddParsedSubObject(__ctrl30)

        '
        'lblRemarks
        '
        Dim __ctrl31 As Global.System.Web.UI.WebControls.Label
        __ctrl31 = Me.__BuildControllblRemarks()
        __parser.AddParsedSubObject(__ctrl31)

        '
        '<literal>
        '
        Dim __ctrl32 As Global.System.Web.UI.LiteralControl
        __ctrl32 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl32)

        '
        'txtRemarks
        '
        Dim __ctrl33 As Global.System.Web.UI.HtmlControls.HtmlTextArea
        __ctrl33 = Me.__BuildControltxtRemarks()
        __parser.AddParsedSubObject(__ctrl33)

        '
        '<literal>
        '
        Dim __ctrl34 As Global.System.Web.UI.LiteralControl
        __ctrl34 = Me.CreateResourceBasedLiteralControl(16401, 582, True)
        __parser.AddParsedSubObject(__ctrl34)

        '
        'btnRefundSave
        '
        Dim __ctrl35 As Global.System.Web.UI.WebControls.Button
        __ctrl35 = Me.__BuildControlbtnRefundSave()
        __parser.AddParsedSubObject(__ctrl35)

        '
        '<literal>
        '
        Dim __ctrl36 As Global.System.Web.UI.LiteralControl
        __ctrl36 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl36)

        '
        'btnRefundClear
        '
        Dim __ctrl37 As Global.System.Web.UI.WebControls.Button
        __ctrl37 = Me.__BuildControlbtnRefundClear()
        __parser.AddParsedSubObject(__ctrl37)

        '
        '<literal>
        '
        Dim __ctrl38 As Global.System.Web.UI.LiteralControl
        __ctrl38 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl38)

        '
        'btnRefundClose
        '
        Dim __ctrl39 As Global.System.Web.UI.WebControls.Button
        __ctrl39 = Me.__BuildControlbtnRefundClose()
        __parser.AddParsedSubObject(__ctrl39)

        '
        '<literal>
        '
        Dim __ctrl40 As Global.System.Web.UI.LiteralControl
        __ctrl40 = New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                            ")
        __parser.AddParsedSubObject(__ctrl40)

        '
        'hdnrecpno
        '
        Dim __ctrl41 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl41 = Me.__BuildControlhdnrecpno()
        __parser.AddParsedSubObject(__ctrl41)

        '
        '<literal>
        '
        Dim __ctrl42 As Global.System.Web.UI.LiteralControl
        __ctrl42 = Me.CreateResourceBasedLiteralControl(16983, 278, True)
        __parser.AddParsedSubObject(__ctrl42)
        __BuildControldivRefund = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control13(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(30, Global.System.Web.UI.WebControls.UnitType.Pixel)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(30, Global.System.Web.UI.WebControls.UnitType.Pixel)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(30, Global.System.Web.UI.WebControls.UnitType.Pixel)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "pgr"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As Global.System.Web.UI.WebControls.PagerSettings)

        __ctrl.Mode = Global.System.Web.UI.WebControls.PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control20(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRCENTER"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control21(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As Global.System.Web.UI.WebControls.BoundField

        Dim __ctrl As New Global.System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "SLNO"
        __ctrl.HeaderText = "Sl#"
        Me.__BuildControl__control20(__ctrl.HeaderStyle)
        Me.__BuildControl__control21(__ctrl.ItemStyle)
        __BuildControl__control19 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "txtOutlet"
        AddHandler __ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control24)
        __BuildControl__control24 = __ctrl

    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Dim Container As Global.System.Web.UI.IDataItemContainer
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.IDataItemContainer)
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.Text = Global.System.Convert.ToString(Eval("OUTLET"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        '
        '<literal>
        '
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        ")
        __parser.AddParsedSubObject(__ctrl1)

        '
        'txtOutlet
        '
        Dim __ctrl2 As Global.System.Web.UI.WebControls.TextBox
        __ctrl2 = Me.__BuildControl__control24()
        __parser.AddParsedSubObject(__ctrl2)

        '
        '<literal>
        '
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __parser.AddParsedSubObject(__ctrl3)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control23(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = CType(__container.FindControl("txtOutlet"), Global.System.Web.UI.WebControls.TextBox)
        Dim __values As New Global.System.Collections.Specialized.OrderedDictionary
        If (Not (__ctrl) Is Nothing) Then
            __values("OUTLET") = __ctrl.Text
        End If
        __ExtractValues__control23 = __values

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As New Global.System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "lblOutlet"
        __ctrl.CssClass = "lblClass grdlblwidth"
        AddHandler __ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control26)
        __BuildControl__control26 = __ctrl

    End Function

    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.Label)
        Dim Container As Global.System.Web.UI.IDataItemContainer
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.IDataItemContainer)
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.ToolTip = Global.System.Convert.ToString(Eval("OUTLET"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.Text = Global.System.Convert.ToString(Eval("OUTLET"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control25(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        '
        '<literal>
        '
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        ")
        __parser.AddParsedSubObject(__ctrl1)

        '
        'lblOutlet
        '
        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label
        __ctrl2 = Me.__BuildControl__control26()
        __parser.AddParsedSubObject(__ctrl2)

        '
        '<literal>
        '
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __parser.AddParsedSubObject(__ctrl3)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control25(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = CType(__container.FindControl("lblOutlet"), Global.System.Web.UI.WebControls.Label)
        Dim __values As New Global.System.Collections.Specialized.OrderedDictionary
        If (Not (__ctrl) Is Nothing) Then
            __values("OUTLET") = __ctrl.ToolTip
        End If
        If (Not (__ctrl) Is Nothing) Then
            __values("OUTLET") = __ctrl.Text
        End If
        __ExtractValues__control25 = __values

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control27(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT wrap"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.WebControls.TemplateField

        Dim __ctrl As New Global.System.Web.UI.WebControls.TemplateField

        __ctrl.EditItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control23), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control23))
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control25), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control25))
        __ctrl.HeaderText = "Outlet"
        Me.__BuildControl__control27(__ctrl.HeaderStyle)
        Me.__BuildControl__control28(__ctrl.ItemStyle)
        __BuildControl__control22 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(4, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control31(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(4, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As Global.System.Web.UI.WebControls.BoundField

        Dim __ctrl As New Global.System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "OPNO"
        __ctrl.HeaderText = "Bill #"
        Me.__BuildControl__control30(__ctrl.HeaderStyle)
        Me.__BuildControl__control31(__ctrl.ItemStyle)
        __BuildControl__control29 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control33(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(4, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(4, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.WebControls.BoundField

        Dim __ctrl As New Global.System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "OPDATE"
        __ctrl.DataFormatString = "{0:dd/MM/yyyy}"
        __ctrl.HeaderText = "Bill Date"
        Me.__BuildControl__control33(__ctrl.HeaderStyle)
        Me.__BuildControl__control34(__ctrl.ItemStyle)
        __BuildControl__control32 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control36(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.WebControls.BoundField

        Dim __ctrl As New Global.System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "PTNO"
        __ctrl.HeaderText = "Patient ID"
        Me.__BuildControl__control36(__ctrl.HeaderStyle)
        Me.__BuildControl__control37(__ctrl.ItemStyle)
        __BuildControl__control35 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control39(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control40(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.WebControls.BoundField

        Dim __ctrl As New Global.System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "INSURANCECLAIM"
        __ctrl.HeaderText = "Claim #"
        Me.__BuildControl__control39(__ctrl.HeaderStyle)
        Me.__BuildControl__control40(__ctrl.ItemStyle)
        __BuildControl__control38 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control43() As Global.System.Web.UI.WebControls.TextBox

        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBox1"
        AddHandler __ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control43)
        __BuildControl__control43 = __ctrl

    End Function

    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.TextBox)
        Dim Container As Global.System.Web.UI.IDataItemContainer
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.IDataItemContainer)
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.Text = Global.System.Convert.ToString(Eval("PATIENTNAME"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control42(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        '
        '<literal>
        '
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        ")
        __parser.AddParsedSubObject(__ctrl1)

        '
        'TextBox1
        '
        Dim __ctrl2 As Global.System.Web.UI.WebControls.TextBox
        __ctrl2 = Me.__BuildControl__control43()
        __parser.AddParsedSubObject(__ctrl2)

        '
        '<literal>
        '
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __parser.AddParsedSubObject(__ctrl3)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control42(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = CType(__container.FindControl("TextBox1"), Global.System.Web.UI.WebControls.TextBox)
        Dim __values As New Global.System.Collections.Specialized.OrderedDictionary
        If (Not (__ctrl) Is Nothing) Then
            __values("PATIENTNAME") = __ctrl.Text
        End If
        __ExtractValues__control42 = __values

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As New Global.System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "lblPatientname"
        __ctrl.CssClass = "lblClass grdlblwidth"
        AddHandler __ctrl.DataBinding, New Global.System.EventHandler(AddressOf Me.__DataBinding__control45)
        __BuildControl__control45 = __ctrl

    End Function

    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.Label)
        Dim Container As Global.System.Web.UI.IDataItemContainer
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.IDataItemContainer)
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.ToolTip = Global.System.Convert.ToString(Eval("PATIENTNAME"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If
        If (Not (Page.GetDataItem()) Is Nothing) Then
            __ctrl.Text = Global.System.Convert.ToString(Eval("PATIENTNAME"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control44(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        '
        '<literal>
        '
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        ")
        __parser.AddParsedSubObject(__ctrl1)

        '
        'lblPatientname
        '
        Dim __ctrl2 As Global.System.Web.UI.WebControls.Label
        __ctrl2 = Me.__BuildControl__control45()
        __parser.AddParsedSubObject(__ctrl2)

        '
        '<literal>
        '
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        __parser.AddParsedSubObject(__ctrl3)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control44(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = CType(__container.FindControl("lblPatientname"), Global.System.Web.UI.WebControls.Label)
        Dim __values As New Global.System.Collections.Specialized.OrderedDictionary
        If (Not (__ctrl) Is Nothing) Then
            __values("PATIENTNAME") = __ctrl.ToolTip
        End If
        If (Not (__ctrl) Is Nothing) Then
            __values("PATIENTNAME") = __ctrl.Text
        End If
        __ExtractValues__control44 = __values

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control46(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "HDRLEFT wrap"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control47(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control41() As Global.System.Web.UI.WebControls.TemplateField

        Dim __ctrl As New Global.System.Web.UI.WebControls.TemplateField

        __ctrl.EditItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control42), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control42))
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control44), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control44))
        __ctrl.HeaderText = "Patient Name"
        Me.__BuildControl__control46(__ctrl.HeaderStyle)
        Me.__BuildControl__control47(__ctrl.ItemStyle)
        __BuildControl__control41 = __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control49(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control50(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(5, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

End Class
End Namespace
