Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class insurance_acknowledgedbatchprocessing_aspx
    Inherits Global.NS_DischargeRequest

    '''<summary>
    '''__BuildControl__control87 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control87(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                        "))

        Dim hdnBillSlNo As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control88()
        __parser.AddParsedSubObject(hdnBillSlNo)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim hdnModule As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control89()
        __parser.AddParsedSubObject(hdnModule)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim hdnAmount As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control90()
        __parser.AddParsedSubObject(hdnAmount)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim hdnDueAmount As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control91()
        __parser.AddParsedSubObject(hdnDueAmount)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim hdnoucode As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control92()
        __parser.AddParsedSubObject(hdnoucode)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    "))
    End Sub

    '''<summary>
    '''__ExtractValues__control87 extract values method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control87(ByVal __container As System.Web.UI.Control) As System.Collections.Specialized.IOrderedDictionary
        Dim __table As System.Collections.Specialized.OrderedDictionary
        Dim hdnBillSlNo As System.Web.UI.WebControls.HiddenField = CType(__container.FindControl("hdnBillSlNo"), System.Web.UI.WebControls.HiddenField)
        Dim hdnModule As System.Web.UI.WebControls.HiddenField = CType(__container.FindControl("hdnModule"), System.Web.UI.WebControls.HiddenField)
        Dim hdnAmount As System.Web.UI.WebControls.HiddenField = CType(__container.FindControl("hdnAmount"), System.Web.UI.WebControls.HiddenField)
        Dim hdnDueAmount As System.Web.UI.WebControls.HiddenField = CType(__container.FindControl("hdnDueAmount"), System.Web.UI.WebControls.HiddenField)
        Dim hdnoucode As System.Web.UI.WebControls.HiddenField = CType(__container.FindControl("hdnoucode"), System.Web.UI.WebControls.HiddenField)
        __table = New System.Collections.Specialized.OrderedDictionary()
        If (Not (hdnBillSlNo) Is Nothing) Then
            __table("OPC_SLNO") = hdnBillSlNo.Value
        End If
        If (Not (hdnModule) Is Nothing) Then
            __table("Module") = hdnModule.Value
        End If
        If (Not (hdnAmount) Is Nothing) Then
            __table("NETAMOUNT") = hdnAmount.Value
        End If
        If (Not (hdnDueAmount) Is Nothing) Then
            __table("DUEAMOUNT") = hdnDueAmount.Value
        End If
        If (Not (hdnoucode) Is Nothing) Then
            __table("OUCODE") = hdnoucode.Value
        End If
        Return __table
    End Function

    '''<summary>
    '''__BuildControl__control93 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control93(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRCENTER NoDisplay"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(0.0, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    '''<summary>
    '''__BuildControl__control94 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control94(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRCENTER NoDisplay"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(0.0, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    '''<summary>
    '''__BuildControl__control86 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control86() As System.Web.UI.WebControls.TemplateField
        Dim __ctrl As New System.Web.UI.WebControls.TemplateField()
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control87), New System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control87))
        Me.__BuildControl__control93(__ctrl.HeaderStyle)
        Me.__BuildControl__control94(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control97 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control97() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As New System.Web.UI.WebControls.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btnSave"
        __ctrl.CommandName = "Save"
        __ctrl.CssClass = "imgSave NewButton"
        __ctrl.ImageUrl = "~/img/Save.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "top: 4px; padding: 1px; cursor: pointer")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Save")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control97
        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control97 data binding method.
    '''</summary>
    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.IDataItemContainer = CType(CType(sender, System.Web.UI.WebControls.ImageButton).BindingContainer, System.Web.UI.IDataItemContainer)
        If (Not (Me.Page.GetDataItem) Is Nothing) Then
            CType(sender, System.Web.UI.WebControls.ImageButton).CommandArgument = System.Convert.ToString(Me.Eval("SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End If
    End Sub

    '''<summary>
    '''__BuildControl__control96 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control96(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                        "))

        Dim btnSave As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control97()
        __parser.AddParsedSubObject(btnSave)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                                    "))
    End Sub

    '''<summary>
    '''__ExtractValues__control96 extract values method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function __ExtractValues__control96(ByVal __container As System.Web.UI.Control) As System.Collections.Specialized.IOrderedDictionary
        Dim __table As System.Collections.Specialized.OrderedDictionary
        Dim btnSave As System.Web.UI.WebControls.ImageButton = CType(__container.FindControl("btnSave"), System.Web.UI.WebControls.ImageButton)
        __table = New System.Collections.Specialized.OrderedDictionary()
        If (Not (btnSave) Is Nothing) Then
            __table("SLNO") = btnSave.CommandArgument
        End If
        Return __table
    End Function

    '''<summary>
    '''__BuildControl__control98 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control98(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New System.Web.UI.WebControls.Unit(3.0, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    '''<summary>
    '''__BuildControl__control99 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control99(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New System.Web.UI.WebControls.Unit(3.0, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    '''<summary>
    '''__BuildControl__control95 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control95() As System.Web.UI.WebControls.TemplateField
        Dim __ctrl As New System.Web.UI.WebControls.TemplateField()
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control96), New System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control96))
        Me.__BuildControl__control98(__ctrl.HeaderStyle)
        Me.__BuildControl__control99(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control18 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim column1 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control19()
        __ctrl.Add(column1)
        Dim column10, column11, column12, column13, column14, column15, column16, column17 As System.Web.UI.WebControls.TemplateField
        Dim column2 As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control22()
        __ctrl.Add(column2)
        Dim column3 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control29()
        __ctrl.Add(column3)
        Dim column4 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control32()
        __ctrl.Add(column4)
        Dim column5 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control35()
        __ctrl.Add(column5)
        Dim column6 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control38()
        __ctrl.Add(column6)
        Dim column7 As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control41()
        __ctrl.Add(column7)
        Dim column8 As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control48()
        __ctrl.Add(column8)
        Dim column9 As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control51()
        __ctrl.Add(column9)
        column10 = Me.__BuildControl__control56()
        __ctrl.Add(column10)
        column11 = Me.__BuildControl__control61()
        __ctrl.Add(column11)
        column12 = Me.__BuildControl__control66()
        __ctrl.Add(column12)
        column13 = Me.__BuildControl__control71()
        __ctrl.Add(column13)
        column14 = Me.__BuildControl__control76()
        __ctrl.Add(column14)
        column15 = Me.__BuildControl__control81()
        __ctrl.Add(column15)
        column16 = Me.__BuildControl__control86()
        __ctrl.Add(column16)
        column17 = Me.__BuildControl__control95()
        __ctrl.Add(column17)
    End Sub

    '''<summary>
    '''__BuildControl__control100 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control100(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(36, 97, 191)
    End Sub

    '''<summary>
    '''__BuildControl__control101 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control101(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(80, 124, 209)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.White
    End Sub

    '''<summary>
    '''__BuildControl__control102 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control102(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(80, 124, 209)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.White
    End Sub

    '''<summary>
    '''__BuildControl__control103 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control103(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(36, 97, 191)
        __ctrl.ForeColor = System.Drawing.Color.White
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    '''<summary>
    '''__BuildControl__control104 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control104(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(209, 221, 241)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(51, 51, 51)
    End Sub

    '''<summary>
    '''__BuildControl__control105 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control105(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(245, 247, 251)
    End Sub

    '''<summary>
    '''__BuildControl__control106 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control106(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(109, 149, 225)
    End Sub

    '''<summary>
    '''__BuildControl__control107 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control107(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(233, 235, 239)
    End Sub

    '''<summary>
    '''__BuildControl__control108 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control108(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(72, 112, 190)
    End Sub

    '''<summary>
    '''__BuildControlgrdBatch builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlgrdBatch() As System.Web.UI.WebControls.GridView
        Dim __ctrl As New System.Web.UI.WebControls.GridView()
        Me.grdBatch = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "grdBatch"
        __ctrl.AutoGenerateColumns = False
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        __ctrl.AllowPaging = True
        __ctrl.PageSize = 50
        __ctrl.CellPadding = 10
        __ctrl.CssClass = "CommonTable dataTable"
        __ctrl.DataKeyNames = New String() {"Module", "OPC_SLNO", "IPNO", "CN_CODE"}
        __ctrl.AllowSorting = True
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit")
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
        Me.__BuildControl__control13(__ctrl.RowStyle)
        Me.__BuildControl__control14(__ctrl.AlternatingRowStyle)
        Me.__BuildControl__control15(__ctrl.HeaderStyle)
        Me.__BuildControl__control102(__ctrl.HeaderStyle)
        Me.__BuildControl__control16(__ctrl.PagerStyle)
        Me.__BuildControl__control103(__ctrl.PagerStyle)
        Me.__BuildControl__control17(__ctrl.PagerSettings)
        Me.__BuildControl__control18(__ctrl.Columns)
        Me.__BuildControl__control100(__ctrl.EditRowStyle)
        Me.__BuildControl__control101(__ctrl.FooterStyle)
        Me.__BuildControl__control104(__ctrl.SelectedRowStyle)
        Me.__BuildControl__control105(__ctrl.SortedAscendingCellStyle)
        Me.__BuildControl__control106(__ctrl.SortedAscendingHeaderStyle)
        Me.__BuildControl__control107(__ctrl.SortedDescendingCellStyle)
        Me.__BuildControl__control108(__ctrl.SortedDescendingHeaderStyle)
        Return __ctrl
    End Function

    '''<summary>
    '''grdBatch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlDivNoContent builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDivNoContent() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.DivNoContent = __ctrl
        __ctrl.ID = "DivNoContent"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 190px; top: -302px; left: 0px;")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Return __ctrl
    End Function

    '''<summary>
    '''DivNoContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControldivgrid builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivgrid() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divgrid = __ctrl
        __ctrl.ID = "divgrid"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow: auto;box-sizing: border-box;margin-top: 0px;padding: 3px;")
        Dim divRefund As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim grdBatch As System.Web.UI.WebControls.GridView
        Dim DivNoContent As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                        " & vbCrLf & vbCrLf & vbCrLf & "                                        "))
        divRefund = Me.__BuildControldivRefund()
        __parser.AddParsedSubObject(divRefund)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                        " & vbCrLf & vbCrLf & "                                        "))
        grdBatch = Me.__BuildControlgrdBatch()
        __parser.AddParsedSubObject(grdBatch)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        DivNoContent = Me.__BuildControlDivNoContent()
        __parser.AddParsedSubObject(DivNoContent)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Return __ctrl
    End Function

    '''<summary>
    '''divgrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControldivcontent builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivcontent() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divcontent = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        __ctrl.ID = "divcontent"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-top: 0px; width: 100%")
        Dim divgrid As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17261, 284, True))
        divgrid = Me.__BuildControldivgrid()
        __parser.AddParsedSubObject(divgrid)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        Return __ctrl
    End Function

    '''<summary>
    '''divcontent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControllblbillcount builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblbillcount() As System.Web.UI.WebControls.Label
        Dim __ctrl As New System.Web.UI.WebControls.Label()
        Me.lblbillcount = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblbillcount"
        __ctrl.ToolTip = "Total bill"
        __ctrl.Text = ""
        __ctrl.Font.Bold = True
        Return __ctrl
    End Function

    '''<summary>
    '''lblbillcount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControllbldueamt builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbldueamt() As System.Web.UI.WebControls.Label
        Dim __ctrl As New System.Web.UI.WebControls.Label()
        Me.lbldueamt = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbldueamt"
        __ctrl.ToolTip = "Total due amount"
        __ctrl.Text = ""
        __ctrl.Font.Bold = True
        Return __ctrl
    End Function

    '''<summary>
    '''lbldueamt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControldivtotal builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivtotal() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divtotal = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divtotal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; position: fixed; bottom: 8px; z-index: 1; border: 1px solid gray;")
        Dim lblbillcount, lbldueamt As System.Web.UI.WebControls.Label
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17545, 263, True))
        lblbillcount = Me.__BuildControllblbillcount()
        __parser.AddParsedSubObject(lblbillcount)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 5px""></td>" & vbCrLf & "                                            <td colspan=""1"">" & vbCrLf & "                                                "))
        lbldueamt = Me.__BuildControllbldueamt()
        __parser.AddParsedSubObject(lbldueamt)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        Return __ctrl
    End Function

    '''<summary>
    '''divtotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControl__control12 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)
        Dim divcontent, divtotal As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                "))
        divcontent = Me.__BuildControldivcontent()
        __parser.AddParsedSubObject(divcontent)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        divtotal = Me.__BuildControldivtotal()
        __parser.AddParsedSubObject(divtotal)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
    End Sub

    '''<summary>
    '''__BuildControlUpdatePanel2 builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUpdatePanel2() As System.Web.UI.UpdatePanel
        Dim __ctrl As New System.Web.UI.UpdatePanel()
        Me.UpdatePanel2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
        __ctrl.ID = "UpdatePanel2"
        Return __ctrl
    End Function

    '''<summary>
    '''UpdatePanel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlbtnAttachment builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnAttachment() As System.Web.UI.HtmlControls.HtmlButton
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlButton()
        Me.btnAttachment = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btnAttachment"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("value", "Attachment")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Attachment")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "height: 30px !important; width: 30px !important;display:none;")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<img src=""../img/Attach.png"" alt="""" style=""margin-left:2px;"" />"))
        Return __ctrl
    End Function

    '''<summary>
    '''btnAttachment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlchkWithBill builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkWithBill() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkWithBill = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkWithBill"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom;margin-right: 8px;display:none;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkprint")
        Return __ctrl
    End Function

    '''<summary>
    '''chkWithBill control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlbtnPrint builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnPrint() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btnPrint = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "btnPrint"
        __ctrl.Value = "Print [Alt+P]"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "P")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;display:none;")
        Return __ctrl
    End Function

    '''<summary>
    '''btnPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlbtSave builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtSave() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btSave = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "btSave"
        __ctrl.Value = "Save [Alt+S]"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px; display: none")
        Return __ctrl
    End Function

    '''<summary>
    '''btSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlMsgButton builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlMsgButton() As System.Web.UI.WebControls.Button
        Dim __ctrl As New System.Web.UI.WebControls.Button()
        Me.MsgButton = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MsgButton"
        __ctrl.Text = ""
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 100px; top: 0px; left: 0px; display: none")
        Return __ctrl
    End Function

    '''<summary>
    '''MsgButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlbtnCancel builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnCancel() As System.Web.UI.WebControls.Button
        Dim __ctrl As New System.Web.UI.WebControls.Button()
        Me.btnCancel = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btnCancel"
        __ctrl.AccessKey = "C"
        __ctrl.Text = "Clear [Alt+C]"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 100px;")
        Return __ctrl
    End Function

    '''<summary>
    '''btnCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlhdnCustomerCode builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnCustomerCode() As System.Web.UI.WebControls.HiddenField
        Dim __ctrl As New System.Web.UI.WebControls.HiddenField()
        Me.hdnCustomerCode = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnCustomerCode"
        Return __ctrl
    End Function

    '''<summary>
    '''hdnCustomerCode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlhdnTDSPerc builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnTDSPerc() As System.Web.UI.WebControls.HiddenField
        Dim __ctrl As New System.Web.UI.WebControls.HiddenField()
        Me.hdnTDSPerc = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnTDSPerc"
        Return __ctrl
    End Function

    '''<summary>
    '''hdnTDSPerc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlhdnRecSlNo builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnRecSlNo() As System.Web.UI.WebControls.HiddenField
        Dim __ctrl As New System.Web.UI.WebControls.HiddenField()
        Me.hdnRecSlNo = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnRecSlNo"
        Return __ctrl
    End Function

    '''<summary>
    '''hdnRecSlNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>

    '''<summary>
    '''__BuildControlhdndecimal builder method.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdndecimal() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdndecimal = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdndecimal"
        Return __ctrl
    End Function

    '''<summary>
    '''hdndecimal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
End Class
End Namespace
