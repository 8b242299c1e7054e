Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control48() As System.Web.UI.WebControls.BoundField
        Dim ctrl As System.Web.UI.WebControls.BoundField

        ctrl = New System.Web.UI.WebControls.BoundField

        ctrl.DataField = "DUEAMOUNT"
        ctrl.DataFormatString = "{0:F}"
        ctrl.HeaderText = "Due Amount"
        Me.__BuildControl__control49(ctrl.HeaderStyle)
        Me.__BuildControl__control50(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPaid"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtPaid Mandatory text lblDecimal"
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control52(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control54(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control55(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control52), Nothing)
        ctrl.HeaderText = "Paid Amount"
        Me.__BuildControl__control54(ctrl.HeaderStyle)
        Me.__BuildControl__control55(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDiscount"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtDiscount text lblDecimal "
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control57(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control58()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control59(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control60(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control57), Nothing)
        ctrl.HeaderText = "Discount<br>Amount"
        Me.__BuildControl__control59(ctrl.HeaderStyle)
        Me.__BuildControl__control60(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWriteOff"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtWriteOff txt lblDecimal"
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control62(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control63()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control64(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control65(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control62), Nothing)
        ctrl.HeaderText = "Write Off<br>Amount"
        Me.__BuildControl__control64(ctrl.HeaderStyle)
        Me.__BuildControl__control65(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTDS"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtTDS text lblDecimal"
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control68()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control69(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control70(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control67), Nothing)
        ctrl.HeaderText = "TDS Amount"
        Me.__BuildControl__control69(ctrl.HeaderStyle)
        Me.__BuildControl__control70(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtReject"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtReject text lblDecimal"
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control72(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control73()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control74(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(8, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control75(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(8, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control72), Nothing)
        ctrl.HeaderText = "Pending/<br>Rejected Amount"
        Me.__BuildControl__control74(ctrl.HeaderStyle)
        Me.__BuildControl__control75(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control78() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExtra"
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.CssClass = "txtExtra text lblDecimal"
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event)")
        ctrl.Attributes.Add("Style", "text-align: right")
        ctrl.Attributes.Add("onfocus", "this.select();")
        ctrl.Width = New System.Web.UI.WebControls.Unit(80, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control77(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control78()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control79(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control80(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "thRight"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control76() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control77), Nothing)
        ctrl.HeaderText = "Extra Amount"
        Me.__BuildControl__control79(ctrl.HeaderStyle)
        Me.__BuildControl__control80(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control83() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRemarks"
        ctrl.MaxLength = 100
        ctrl.Attributes.Add("maxsize", "100")
        ctrl.Attributes.Add("autocomplete", "off")
        ctrl.Height = New System.Web.UI.WebControls.Unit(16, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Attributes.Add("Style", "resize: none;")
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New System.Web.UI.WebControls.Unit(90, System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control82(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim ctrl As System.Web.UI.WebControls.TextBox
        ctrl = Me.__BuildControl__control83()
        __parser.AddParsedSubObject(ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "" & vbCrLf & "                                                    "))

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control84(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRCENTER"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control85(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRCENTER"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        __ctrl.Width = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control81() As System.Web.UI.WebControls.TemplateField
        Dim ctrl As System.Web.UI.WebControls.TemplateField

        ctrl = New System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control82), Nothing)
        ctrl.HeaderText = "Remarks"
        Me.__BuildControl__control84(ctrl.HeaderStyle)
        Me.__BuildControl__control85(ctrl.ItemStyle)

        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control88() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField

        ctrl = New System.Web.UI.WebControls.HiddenField

        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBillSlNo"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control88

        Return ctrl
    End Function

    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As EventArgs)

        Dim control As System.Web.UI.WebControls.HiddenField
        Dim container As System.Web.UI.IDataItemContainer

        control = CType(sender, System.Web.UI.WebControls.HiddenField)
        container = CType(control.BindingContainer, System.Web.UI.IDataItemContainer)

        If Page.GetDataItem() IsNot Nothing Then
            control.Value = System.Convert.ToString(Eval("OPC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control89() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField

        ctrl = New System.Web.UI.WebControls.HiddenField

        ctrl.TemplateControl = Me
        ctrl.ID = "hdnModule"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control89

        Return ctrl
    End Function

    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As EventArgs)

        Dim control As System.Web.UI.WebControls.HiddenField
        Dim container As System.Web.UI.IDataItemContainer

        control = CType(sender, System.Web.UI.WebControls.HiddenField)
        container = CType(control.BindingContainer, System.Web.UI.IDataItemContainer)

        If Page.GetDataItem() IsNot Nothing Then
            control.Value = System.Convert.ToString(Eval("Module"), System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control90() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField

        ctrl = New System.Web.UI.WebControls.HiddenField

        ctrl.TemplateControl = Me
        ctrl.ID = "hdnAmount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control90

        Return ctrl
    End Function

    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As EventArgs)

        Dim control As System.Web.UI.WebControls.HiddenField
        Dim container As System.Web.UI.IDataItemContainer

        control = CType(sender, System.Web.UI.WebControls.HiddenField)
        container = CType(control.BindingContainer, System.Web.UI.IDataItemContainer)

        If Page.GetDataItem() IsNot Nothing Then
            control.Value = System.Convert.ToString(Eval("NETAMOUNT"), System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control91() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField

        ctrl = New System.Web.UI.WebControls.HiddenField

        ctrl.TemplateControl = Me
        ctrl.ID = "hdnDueAmount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control91

        Return ctrl
    End Function

    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As EventArgs)

        Dim control As System.Web.UI.WebControls.HiddenField
        Dim container As System.Web.UI.IDataItemContainer

        control = CType(sender, System.Web.UI.WebControls.HiddenField)
        container = CType(control.BindingContainer, System.Web.UI.IDataItemContainer)

        If Page.GetDataItem() IsNot Nothing Then
            control.Value = System.Convert.ToString(Eval("DUEAMOUNT"), System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control92() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField

        ctrl = New System.Web.UI.WebControls.HiddenField

        ctrl.TemplateControl = Me
        ctrl.ID = "hdnoucode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control92

        Return ctrl
    End Function

    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As EventArgs)

        Dim control As System.Web.UI.WebControls.HiddenField
        Dim container As System.Web.UI.IDataItemContainer

        control = CType(sender, System.Web.UI.WebControls.HiddenField)
        container = CType(control.BindingContainer, System.Web.UI.IDataItemContainer)

        If Page.GetDataItem() IsNot Nothing Then
            control.Value = System.Convert.ToString(Eval("OUCODE"), System.Globalization.CultureInfo.CurrentCulture)
        End If

    End Sub
End Class
End Namespace
