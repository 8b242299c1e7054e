<%@ Page Title="" Language="VB" MasterPageFile="~/MasterPages/Reception.master" EnableViewState="true"
    AutoEventWireup="false" Inherits="NS_DischargeRequest" CodeFile="acknowledgedbatchprocessing.aspx.vb" %>

<%@ Register Src="~/UserControls/Lookup/DoctorsSearchControl.ascx" TagName="DoctorsSearchControl"
    TagPrefix="uc2" %>
<%@ Register Src="~/UserControls/Insurance/InpatientVisitControl.ascx" TagName="InpatientVisitControl"
    TagPrefix="uc1" %>
<asp:Content ID="Content4" ContentPlaceHolderID="head" runat="Server">
</asp:Content>
<asp:Content ID="Content1" ContentPlaceHolderID="PageContent" runat="Server">
    <div>
        <uc1:InpatientVisitControl ID="InpatientVisitControl1" runat="server" />
    </div>
    <div class="container">
        <div class="divBody">
            <table style="width: 100%; background-color: #F2FBFC; vertical-align: middle;">
                <tr>
                    <td style="width: 100%;">
                        <table class="pnlContent">
                            <tr style="width: 100%;">
                                <td>
                                    <asp:Label ID="lblmessage" runat="server"></asp:Label>
                                    <asp:ImageButton ID="imgAdmssnBtn" runat="server" 
                                        ImageUrl="~/Images/wastage_req_blue.png" OnClick="imgAdmssnBtn_Click" />
                                </td>
                            </tr>                           
                            <tr style="vertical-align: top">
                                <td>
                                    <table style="width: 100%; vertical-align: top">
                                        <tr>
                                            <td style="width: 30%; font-weight: bolder; font-style: italic;" align="left">
                                           <asp:Label ID="lblNody" runat="server" Text="My Supplier Request" Width="99%" Height="28px" ForeColor="Blue"
                                                    Font-Size="Medium"></asp:Label></td>
                                    
                                            <td align="right" style="width: 100%;">
                                                &nbsp;<asp:RadioButtonList ID="rdoIns" runat="server" AutoPostBack="true" Enabled="False"
                                                    RepeatDirection="Horizontal">
                                                    <asp:ListItem Text="Paid" Value="1"></asp:ListItem>
                                                    <asp:ListItem Text="Claimed" Value="2"></asp:ListItem>
                                                </asp:RadioButtonList>
                                            </td>
                                            <td style="width: 120px;">
                                            <asp:Button ID="btnRefund" CssClass="btn btn-info" runat="server" 
                                                    Style="display: none;" Width="100%" OnClick="btnRefund_Click" 
                                                    Text="Refund" Visible="False" />
                                            </td>
                                            <td style="width: 120px;">
                                            <asp:Button ID="btnClear" CssClass="btn btn-primary" runat="server" Text="Clear"
                                                    Style="text-align: center;" Width="100%" OnClientClick="javascript:return ConfirmonClear();"
                                                    OnClick="btnClear_Click" />
                                            </td>
                                            <td style="width: 120px;">
                                            <asp:Button ID="btnApprove" CssClass="btn btn-success" runat="server" Text="Approve"
                                                    Style="text-align: center;" Width="100%" OnClientClick="javascript:return Validateacknowledge();"
                                                    OnClick="btnApprove_Click" />
                                            </td>
                                            <td style="width: 120px;">
                                            <asp:Button ID="btnAck" CssClass="btn btn-danger" runat="server" Text="UnApprove"
                                                    Style="text-align: center;" OnClientClick="javascript:return ConfirmUnApprove();"
                                                    OnClick="btnAck_Click" />
                                            </td>
                                            <td style="width: 120px;">
                                            <asp:Button ID="btnreject" CssClass="btn btn-danger" runat="server" Text="Reject"
                                                    Style="text-align: center;"
                                                    OnClientClick="javascript:return ConfirmOnReject();" 
                                                    onclick="btnreject_click" />
                                            </td>
                                        </tr>
                                    </table>
                                </td>
                            </tr>
                            <tr style="vertical-align: top">
                                <td style="background-color: #D6E8DD;">
                                    <table>
                                        <tr>
                                            <td style="padding-left: 2px; font-size: 12px; font-weight: bolder; font-style: italic;">
                                                <asp:Label ID="lblIstransitEntry" runat="server" Style="font-size: 12px; font-family: Tahoma;"></asp:Label><asp:Label ID="lblstat" runat="server" Font-Bold="True"
                                                    ForeColor="Red" Font-Italic="True" Font-Overline="False" Font-Strikeout="False"
                                                    Font-Underline="True" Style="font-size: 12px; font-family: Tahoma;"></asp:Label>
                                            </td>
                                            <td style="text-align: left;">
                                               <table style="width: 100%;">
                                                   <tr>
                                                       <td style="width: 100%; text-align: right">
                                                       <asp:Button ID="btnReturnreq" CssClass="btn btn-primary" Style="text-align: center;"
                                                    Visible="true" OnClientClick="javascript:return ConfirmOnReturn();" runat="server"
                                                    Width="200" Text="Return to Supplier" onclick="btnReturnreq_Click"></asp:Button>
                                                    <asp:Button ID="btnReturnreqtoCaammu" CssClass="btn btn-primary" Style="text-align: center;"
                                                    Visible="true" OnClientClick="javascript:return ConfirmOnCMCReturn();" runat="server"
                                                    Width="200" Text="Return To Buyer" onclick="btnReturnreqtoCamu_Click"></asp:Button>
                                                    <asp:Button ID="Btn_Withdraw" CssClass="btn btn-primary" Style="text-align: center;"
                                                    Visible="true" OnClientClick="javascript:return ConfirmonWithdraw();" runat="server" 
                                                    Width="200" Text="Withdraw" Onclick="btnwithdraw_click"></asp:Button>
                                                       </td>
                                                   </tr>
                                               </table>                                                
                                            </td>
                                        </tr>
                                    </table>
                                </td>
                            </tr>
                            <tr>
                                <td>                               
                                     <table style="width: 100%; vertical-align: top" >                 
                                        <tr >
                                        <td style="width: 30%; font-weight: bolder; font-style: italic;" align="left">
                                          
                                        </td>
                                            <td class="style34" style="width: 100%">
                                                <table id="tbl2">
                                                    <tr style="width: 100%">
                                                        <td align="left" style="width: auto;height: 28px;">
                                                        <asp:Label ValidationGroup="Navigation" ForeColor="Blue"  ID="lblorder" runat="server" 
                                                                 Text="Patient Order Type:" style="font-family: Tahoma;font-size: 10pt; font-weight: bold; font-style: italic; font-variant: normal;" Height="20px"></asp:Label>
                                                            <asp:RadioButton ID="rdoinpatorder" ForeColor="Blue" runat="server" AutoPostBack="true"
                                                                  OnCheckedChanged="rdoordertype_checkedchange" GroupName="1"
                                                                Text="Inpatient Order" ValidationGroup="Navigation" Checked="true" Style="font-family: Tahoma;
                                                                font-size: 10pt; font-weight: bold; font-style: italic; font-variant: normal;"  Height="20px" />
                                                            <asp:RadioButton ID="rdoOutPatOrder" ForeColor="Blue" runat="server" AutoPostBack="true"
                                                                OnCheckedChanged="rdoordertype_checkedchange" Text="Outpatient Order" GroupName="1"
                                                                ValidationGroup="Navigation" Style="font-family: Tahoma; font-size: 10pt; font-weight: bold;
                                                                font-style: italic; font-variant: normal;"  Height="20px" />
                                                        </td>
                                                        <td style="width: 200px;">
                                                            <div id="divtrasfer" style="font-weight: bolder; font-style: italic; display: none;">
                                                                <asp:Label ID="lblprojec" runat="server" ForeColor="Blue" Style="font-weight: 700;font-size: medium;"
                                                                    Text="Transfer"></asp:Label>
                                                            </div>
                                                        </td>
                                                      
                                                        <td align="right" style="width: 200px;">
                                                            <asp:Button ID="btnSavereturn" CssClass="btn btn-success" runat="server" Text="Save"
                                                                Style="text-align: center; display: none;" OnClick="btnSave_Click" Width="100%" />
                                                        </td>
                                                        <td align="right" style="width: 150px;">
                                                            
                                                        </td>
                                                        <td align="right">
                                                        </td>
                                                        <td style="width: 200px;">
                                                            <div id="divSearch" style="font-weight: bolder; font-style: italic;">
                                                                <asp:TextBox runat="server" ID="txtDoctor" DummyTextClass="textbox" AutoPostBack="false"
                                                                    BorderStyle="Groove" CssClass="textbox" Style="width: 200px; float: left;" ToolTip="Doctor Search"
                                                                    Height="20PX" />
                                                                <uc2:DoctorsSearchControl ID="ctDoctor" runat="server" OnDocSelected="DoctorSelected" />
                                                                <asp:HiddenField ID="HiddenField1" runat="server" />
                                                                <asp:HiddenField ID="hdnWardID" runat="server" />
                                                                <asp:HiddenField ID="hdnLocationID" runat="server" />
                                                            </div>
                                                        </td>
                                                        <td style="width: 200px;">
                                                            <div id="Div1" style="font-weight: bolder; font-style: italic;">
                                                                <asp:TextBox runat="server" ToolTip="Enter Bill No" onkeypress="return isNumber(event)"
                                                                    Width="200px" ID="txtbillNo" AutoPostBack="false" BorderStyle="Groove" Style="float: left;"
                                                                    Height="20PX" />
                                                            </div>
                                                        </td>
                                                        <td style="width: 200px;">
                                                            <div id="Div2" style="font-weight: bolder; font-style: italic;">
                                                                <asp:AutoCompleteExtender ID="AutoCompleteExtender1" ServiceMethod="FindpayerName"
                                                                    MinimumPrefixLength="1" runat="server" BehaviorID="InsurancName_aac" EnableCaching="true"
                                                                    FirstRowSelected="true" CompletionSetCount="10" TargetControlID="txtPayerName"
                                                                    Enabled="True">
                                                                    <Animations>
                                                                                    <OnShow>
                                                                                        <Sequence>
                                                                                            <%-- Make the completion list transparent and then show it --%>
                                                                                            <OpacityAction Opacity="0" />
                                                                                            <HideAction Visible="true" />
                                                                                            <%--Cache the original size of the completion list the first time
                                                                                                            the animation is played and then set it to zero --%>
                                                        <ScriptAction Script="
                                                                                            // Cache the size and setup the initial size
                                                                                            var behavior = $find('InstantSearchBehavior');
                                                                                            if (!behavior._height) {
                                                                                                var target = behavior.get_completionList();
                                                                                                behavior._height = target.offsetHeight - 2;
                                                                                                target.style.height = '0px';
                                                                                            }" />
                                                                                            <%-- Expand from 0px to the appropriate size while fading in --%>
                                                                                            <Parallel Duration=".4">
                                                                                                <FadeIn />
                                                                                                <Length PropertyKey="height" StartValue="0" EndValueScript="$find('InstantSearchBehavior')._height" />
                                                                                            </Parallel>
                                                                                        </Sequence>                                                        
                                                                                    </OnShow>
                                                                                    <OnHide>
                                                                                        <%-- Collapse down to 0px and fade out --%>
                                                                                        <Parallel Duration=".4">
                                                                                            <FadeOut />
                                                                                            <Length PropertyKey="height" StartValue="0" EndValueScript="$find('InstantSearchBehavior')._height" />
                                                                                        </Parallel>
                                                                                    </OnHide>
                                                                                </Animations>
                                                                </asp:AutoCompleteExtender>
                                                                <asp:TextBox ID="txtPayerName" runat="server" ToolTip="Enter Beneficiary Name" Width="200px"
                                                                    CssClass="textbox" AutoPostBack="false" BorderStyle="Groove" Style="float: left;"
                                                                    Height="20PX"></asp:TextBox>
                                                                <asp:AutoCompleteExtender ID="autoComplete1" BehaviorID="AutoCompleteEx" runat="server"
                                                                    TargetControlID="txtPayerName" ServicePath="~/WebService.asmx" ServiceMethod="GetPatientName"
                                                                    MinimumPrefixLength="1" CompletionInterval="1000" EnableCaching="true" CompletionSetCount="20"
                                                                    FirstRowSelected="false">
                                                                    <Animations>
                                                                                    <OnShow>
                                                                                        <Sequence>
                                                                                            <%-- Make the completion list transparent and then show it --%>
                                                                                            <OpacityAction Opacity="0" />
                                                                                            <HideAction Visible="true" />
                                                                                            <%--Cache the original size of the completion list the first time
                                                                                                            the animation is played and then set it to zero --%>
                                                        <ScriptAction Script="
                                                                                            // Cache the size and setup the initial size
                                                                                            var behavior = $find('AutoCompleteEx');
                                                                                            if (!behavior._height) {
                                                                                                var target = behavior.get_completionList();
                                                                                                behavior._height = target.offsetHeight - 2;
                                                                                                target.style.height = '0px';
                                                                                            }" />
                                                                                            <%-- Expand from 0px to the appropriate size while fading in --%>
                                                                                            <Parallel Duration=".4">
                                                                                                <FadeIn />
                                                                                                <Length PropertyKey="height" StartValue="0" EndValueScript="$find('AutoCompleteEx')._height" />
                                                                                            </Parallel>
                                                                                        </Sequence>                                                        
                                                                                    </OnShow>
                                                                                    <OnHide>
                                                                                        <%-- Collapse down to 0px and fade out --%>
                                                                                        <Parallel Duration=".4">
                                                                                            <FadeOut />
                                                                                            <Length PropertyKey="height" StartValue="0" EndValueScript="$find('AutoCompleteEx')._height" />
                                                                                        </Parallel>
                                                                                    </OnHide>
                                                                                </Animations>
                                                                </asp:AutoCompleteExtender>
                                                            </div>
                                                        </td>
                                                        <td style="width: 200px;">
                                                            <div id="Div4" style="font-weight: bolder; font-style: italic;">
                                                                <asp:TextBox runat="server" ID="txtInsuranceCliamId" DummyTextClass="textbox" AutoPostBack="false"
                                                                    ToolTip="Enter Claim ID" BorderStyle="Groove" CssClass="textbox" Style="width: 200px;
                                                                    float: left;" Height="20PX" />
                                                                <asp:HiddenField ID="HiddenField2" runat="server" />
                                                            </div>
                                                        </td>
                                                      
                                                        <td style="width: 250px;">
                                                            <div id="divinsdate" style="font-weight: bolder; font-style: italic;">
                                                              
                                                                <rjs:RadPopupControl ID="RadPopupControl3" ForeColor="Black" Text="Enter Insurance Bill Date (dd/MM/yyyy)"
                                                                    runat="server" TargetControlId="TextBox3">
                                                                </rjs:RadPopupControl>
                                                                <rjs:RadDatePicker ID="txtInsurancDate" runat="server" ToolTip="Enter Insurance Bill Date (dd/MM/yyyy)"
                                                                    DateInput-DateFormat="dd/MM/yyyy" ShowPopupOnFocus="true" AutoPostBack="false"
                                                                    Width="165px" IncrementSettings-Interval="1">
                                                                </rjs:RadDatePicker>
                                                            </div>
                                                        </td>
                                                       
                                                        <td style="width: 104%;">
                                                            <table style="width: 112%;">
                                                                <tr>
                                                                    <td style="width: 50%;">
                                                                        <div id="divadm" style="font-weight: bolder; font-style: italic;">
                                                                            <rjs:RadPopupControl ID="RadPopupControl1" ForeColor="Black" Text="Enter Bill Date (dd/MM/yyyy)"
                                                                                runat="server" TargetControlId="TextBox1">
                                                                            </rjs:RadPopupControl>
                                                                            <rjs:RadDatePicker ID="txtadmdate" runat="server" ToolTip="Enter Bill Date (dd/MM/yyyy)" DateInput-DateFormat="dd/MM/yyyy"
                        ShowPopupOnFocus="true" AutoPostBack="false" Calendar-ShowRowHeaders="false" Calendar-Skin="Metro" 
                        Width="120px" IncrementSettings-Interval="1" DatePopupButton-ToolTip="Date" Height="25px" 
                        ClientEvents-OnDateSelected="ClearDates">
                                                                                <Calendar ID="Calendar1" runat="server" ShowRowHeaders="False" Skin="Metro" >
                                                                                </Calendar>
                                                                                <DateInput ID="DateInput1" runat="server" DateFormat="dd/MM/yyyy">
                                                                                </DateInput>
                                                                                <DatePopupButton ToolTip="Date" />
                                                                            </rjs:RadDatePicker>
                                                                        </div>
                                                                    </td>
                                                                    <td style="width: 50%;" class="style31">
                                                                        <div id="divdsch" style="font-weight: bolder; font-style: italic;">
                                                                            <rjs:RadPopupControl ID="RadPopupControl2" ForeColor="Black" Text="Enter Bill Date (dd/MM/yyyy)"
                                                                                runat="server" TargetControlId="TextBox2">
                                                                            </rjs:RadPopupControl>
                                                                       
                        <rjs:RadDatePicker ID="txtdchrgdate" runat="server" ToolTip="Enter Discharge Date (dd/MM/yyyy)" DateInput-DateFormat="dd/MM/yyyy" OnSelectedDateChanged="chngedisrgdt"
                        ShowPopupOnFocus="true" AutoPostBack="false" Calendar-ShowRowHeaders="false" Calendar-Skin="Metro" 
                        Width="120px" IncrementSettings-Interval="1" DatePopupButton-ToolTip="Date" Height="25px" 
                        ClientEvents-OnDateSelected="ClearDates">
                                                                                <Calendar ID="Calendar2" runat="server" ShowRowHeaders="False" Skin="Metro" >
                                                                                </Calendar>
                                                                                <DateInput ID="DateInput2" runat="server" DateFormat="dd/MM/yyyy">
                                                                                </DateInput>
                                                                                <DatePopupButton ToolTip="Date" />
                                                                            </rjs:RadDatePicker>
                                                                        </div>
                                                                    </td>
                                                                </tr>
                                                            </table>
                                                        </td>
                                                      
                                                        <td align="right"  style="width: 200px">
                                                            <asp:Button ID="btnSearch" CssClass="btn btn-primary" runat="server" Style="text-align: center;"
                                                                Width="100%" Text="Search" OnClientClick="javascript:return  ValidateSearchtext('patient',',',0);"
                                                                OnClick="btnSearch_Click" />
                                                        </td>
                                                        <td align="left" style="width: 200px">
                        <asp:Button ID="btnclear" CssClass="btn btn-primary" runat="server" style="text-align: center;"
                            Width="100%"  Text="Clear" OnClick="btnclear_Click" OnClientClick="Blank();RefreshLauncher(4, 'Wait....Image 3....', 'Please wait while we process image 3', false);" />
                    </td>
                                                    </tr>
                                                </table>
                                            </td>
                                        </tr>
                                    </table>
                                </td>
                            </tr>
                                                    
                            <tr>
                                <td>
                                <table style="background-color:#fff; padding:5px; width: 100%;">
                                                            <tr style="width: 100%;">
                                                                <td style="width: 4%;">
                                                                <asp:Label ID="Label10" runat="server" ForeColor="Blue" 
                                                                        Style="font-weight: 700; font-style: italic;" Text="Date Selection :">
                                                                    </asp:Label>
                                                                    <asp:RadioButton ID="rdoadmdate" ForeColor="Blue" runat="server" AutoPostBack="true"
                                                                        Text="Visit" OnCheckedChanged="rdosearch_checkedchange" GroupName="2" Style="font-family: Tahoma;
                                                                        font-size: 10pt; font-weight: bold; font-style: italic; font-variant: normal;"  Height="20px" />
                                                                    <asp:RadioButton ID="rdodchrgdate" ForeColor="Blue" runat="server" AutoPostBack="true"
                                                                        OnCheckedChanged="rdosearch_checkedchange" Text="Discharge" Checked="true"
                                                                        GroupName="2" Style="font-family: Tahoma; font-size: 10pt; font-weight: bold; font-style: italic;
                                                                        font-variant: normal;"  Height="20px" />
                                                                    <asp:RadioButton ID="rdoinsdate" ForeColor="Blue" runat="server" AutoPostBack="true"
                                                                        OnCheckedChanged="rdosearch_checkedchange" Text="Bill Date" GroupName="2" Style="font-family: Tahoma;
                                                                        font-size: 10pt; font-weight: bold; font-style: italic; font-variant: normal;"  Height="20px" />
                                                                </td>
                                                                    <td style="width: 73%; text-align: left;" class="style34">
                                                                        <asp:CustomValidator ID="cusCustomValidator1" runat="server" ClientValidationFunction="ValidateChk"
                                                                            ValidateEmptyText="True" ForeColor="Red"></asp:CustomValidator>
                                                                    </td>                                                                
                                                                <td align="right" style="width: 20%;">
                        <asp:LinkButton ID="lnkdownldXcel" Text="Export to excel" href="#" runat="server"
                            OnClick="btnExporttoExcel_Click" Style="color: Blue; font-weight: bold;"></asp:LinkButton>
                    </td>  </tr>     
                       
                       </table>
                                </td>
                            </tr>
                            <tr>
                                <td style="width: 100%;">
                    <asp:UpdatePanel ID="UpdatePanel11" runat="server" UpdateMode="Conditional">
                        <ContentTemplate>
                        <table style="background-color:#fff; padding:5px; width: 100%;">  
                            <tr style="width: 100%;">
                                <td style="width: 100%;">
                                
                          <div id="Div6" style="overflow: scroll; max-height: 600px;  min-height: 500px;">
                                    <asp:GridView ID="grdBillsDetails" runat="server" DataKeyNames="OPREGISTRATIONID,OPNO,PATIENTNAME,VISITID,BPNO,PATIENTID,DEPARTMENTID,BPID,WARDID,PATIENTACCOUNTNO,PATIENTINSURANCEPOLICYID,BILLNO,BILLNO"
                                        AutoGenerateColumns="False" AllowPaging="True" PageSize="50" 
                                         OnPageIndexChanging="grdBillsDetails_OnPageIndexChanging" Width="99%" ShowFooter="True">
                                        <EmptyDataTemplate>
                                            No Records Found</EmptyDataTemplate>
                                        <Columns>
                                        
                                           
                                            <asp:BoundField HeaderText="Sl#" DataField="SLNO">
                                <HeaderStyle CssClass="HDRCENTER" HorizontalAlign="Center" Width="2%" />
                                <ItemStyle CssClass="" HorizontalAlign="Center" Width="2%" />
                                </asp:BoundField>

                                <asp:TemplateField HeaderText="Outlet">
                                               <EditItemTemplate>
                                                    <asp:TextBox ID="txtOutlet" runat="server" Text='<%# Convert.ToString(Eval("OUTLET"))%>'> </asp:TextBox>
                                               </EditItemTemplate>
                                               <ItemTemplate>
                                                   <asp:Label ID="lblOutlet" runat="server" Text='<%#Bind("OUTLET")%>' CssClass="lblClass grdlblwidth" ToolTip='<%# Convert.ToString(Eval("OUTLET"))%>'> </asp:Label>
                                               </ItemTemplate>
                                                <HeaderStyle CssClass="HDRLEFT wrap" HorizontalAlign="Left" Width="10%" />
                                                <ItemStyle HorizontalAlign="Left" Width="10%" />
                </asp:TemplateField>
                                            
                                            <asp:BoundField HeaderText="Bill #" DataField="OPNO">
                                <HeaderStyle CssClass="HDRLEFT" HorizontalAlign="Left" Width="4%" />
                                <ItemStyle CssClass="" HorizontalAlign="Left" Width="4%" />
                                </asp:BoundField>
                                <asp:BoundField HeaderText="Bill Date" DataField="OPDATE" DataFormatString="{0:dd/MM/yyyy}">
                                            <HeaderStyle CssClass="HDRLEFT" HorizontalAlign="Left" Width="4%"/>
                                            <ItemStyle CssClass="" HorizontalAlign="Left" Width="4%" />
                                            </asp:BoundField>
                                        <asp:BoundField HeaderText="Patient ID" DataField="PTNO">
                                <HeaderStyle CssClass="HDRLEFT" HorizontalAlign="Left" Width="5%" />
                                <ItemStyle CssClass="" HorizontalAlign="Left" Width="5%" />
                                </asp:BoundField>
                                <asp:BoundField HeaderText="Claim #" DataField="INSURANCECLAIM">
                                <HeaderStyle CssClass="HDRLEFT" HorizontalAlign="Left" Width="5%" />
                                <ItemStyle CssClass="" HorizontalAlign="Left" Width="5%" />
                                </asp:BoundField>
                                            <asp:TemplateField HeaderText="Patient Name">
                                            <EditItemTemplate>
                                                    <asp:TextBox ID="TextBox1" runat="server" Text='<%# Convert.ToString(Eval("PATIENTNAME"))%>'> </asp:TextBox>
                                               </EditItemTemplate>
                                               <ItemTemplate>
                                                   <asp:Label ID="lblPatientname" runat="server" Text='<%#Bind("PATIENTNAME")%>' CssClass="lblClass grdlblwidth" ToolTip='<%# Convert.ToString(Eval("PATIENTNAME"))%>'> </asp:Label>
                                               </ItemTemplate>
                                                <HeaderStyle CssClass="HDRLEFT wrap" HorizontalAlign="Left" Width="10%" />
                                                <ItemStyle HorizontalAlign="Left" Width="10%" />
                                                </asp:TemplateField>
                                        <asp:BoundField HeaderText="Amount (OMR)" DataField="BILLEDAMOUNT">
                                        <HeaderStyle CssClass="thRight" HorizontalAlign="Right" Width="5%" />
                                          <ItemStyle CssClass="thRight" HorizontalAlign="Right" Width="5%" />
                                            <FooterStyle HorizontalAlign="Right" VerticalAlign="Top" />
                                        </asp:BoundField>
                                        <asp:BoundField HeaderText="Items Amount" 
                                                DataField="BILLEDTOTALSERVICEAMOUNTCOST">
                                        <HeaderStyle CssClass="thRight" HorizontalAlign="Right" Width="5%" />
                                          <ItemStyle HorizontalAlign="Right" Width="5%" />
                                            <FooterStyle HorizontalAlign="Right" VerticalAlign="Top" />
                                        </asp:BoundField>
                                        
                                        
                                            </Columns>
                                            
                                        <PagerStyle CssClass="pgr" />
                                        <PagerSettings Mode="NumericFirstLast" FirstPageText="First" NextPageText="Next"
                                            PreviousPageText="Prev." LastPageText="Last" />
                                        <SelectedRowStyle BackColor="#cccccc" Font-Bold="True" ForeColor="Black" />
                                        <HeaderStyle CssClass="grdheader" Height="30px" />
                                        <RowStyle CssClass="grdRowstyle" Height="30px" />
                                    </asp:GridView>
                                    <input type="hidden" id="hdnTest" runat="server" />
                                    <input type="hidden" id="hdnOrderId" runat="server" />
                                    <asp:HiddenField ID="hdnOrdertype" runat="server" Value="0" />
                                    <asp:HiddenField ID="hdnCheck" runat="server" Value="0" />
                                </div>
                            </td>
                            </tr>
                           
                        
                           
                        </table>
                        </ContentTemplate>
                     </asp:UpdatePanel>
                    </td>
                            </tr>
                        </table>
                    </td>
                </tr>
            </table>
            
        </div>
    </div>

    <div id="divRefund" runat="server" class="divcashRefund" style="width: 100% !important;">
        <table style="width: 100%;">
            <tr>
                <td style="width: 20%;">
                    <asp:TextBox ID="txt_refundCash" runat="server"></asp:TextBox>
                </td>

                <td style="width: 20%;">
                    <asp:TextBox ID="txt_refunCheck" runat="server"></asp:TextBox>
                </td>

                <td style="width: 20%;">
                    <asp:TextBox ID="txt_refunDD" runat="server"></asp:TextBox>
                </td>

                <td style="width: 18%;">
                    <asp:TextBox ID="txt_refundCredit" runat="server"></asp:TextBox>
                </td>
                <td>
                    <asp:TextBox ID="txt_refundTotal" runat="server"></asp:TextBox>
                </td>
            </tr>
        </table>
        <table style="width: 100%;">
            <tr>
                <td class="style1" style="text-align: center;">
                    <asp:Label ID="Cheque_DD_No" runat="server" Text="Cheque/DD No"></asp:Label>
                </td>
                <td class="style1" style="text-align: center;">
                    <asp:TextBox ID="txt_Cheque_DD_No" runat="server"></asp:TextBox>
                </td>
                <td style="text-align: center" class="style1">
                    <asp:Label ID="Cheque_DD_Date" runat="server" Text="Cheque/DD Date"></asp:Label>
                </td>
                <td style="text-align: center" class="style1">
                    <asp:TextBox ID="txt_Cheque_DD_Date" runat="server"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td style="text-align: center" class="style3">
                    <asp:Label ID="Account_No" runat="server" Text="Account No"></asp:Label>
                </td>
                <td style="text-align: center" class="style3">
                    <asp:TextBox ID="txt_Account_No" runat="server"></asp:TextBox>
                </td>
                <td style="text-align: center" class="style3">
                    <asp:Label ID="Bank" runat="server" Text="Bank"></asp:Label>
                </td>
                <td style="text-align: center" class="style3">
                    <asp:TextBox ID="txt_Bank" runat="server"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td style="text-align: center" class="style3">
                    <asp:Label ID="Label17" runat="server" Text="Deposit Bank"></asp:Label>
                </td>
                <td style="text-align: center" class="style3">
                    <asp:DropDownList ID="DropDownList_dep_bank" runat="server"></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td colspan="4">
                    <asp:Label ID="lblRemarks" runat="server" Text="Remarks"></asp:Label>
                    <textarea id="txtRemarks" runat="server"></textarea>
                </td>
            </tr>
            <tr>
                <td colspan="4" style="text-align: center;">
                    <asp:Button ID="btnRefundSave" CssClass="btn btn-success" runat="server" Text="Save" />
                    <asp:Button ID="btnRefundClear" CssClass="btn btn-primary" runat="server" Text="Clear" />
                    <asp:Button ID="btnRefundClose" CssClass="btn btn-danger" runat="server" Text="Close" />

                    <input type="hidden" id="hdnrecpno" runat="server" />
                </td>
            </tr>
        </table>
    </div>

    <script type="text/javascript">

        $(document).ready(function () {

            tabX = 10; tabY = -60; //tabX is the position attained from the left margin. Increase of decrease it to bring the tab where you want it.
            tabtext = ""; // the title that should show up on the tab

            $("#divRefund").css({ "right": "-325px" });

            initPopup("#divRefund", "right");

        });


        function ValidateSearchtext(source, splchars, AllowSpecial) {
            var Sender = 0;
            var TextBox = ''
            var specialChars = "/[`!@#$%^&*()_~\=\\]{};':\"\\|,.<>\\/;/]/\""; // blocked special characters
            splchars = specialChars.split(','); // get the special chars array
            var SearchString = ''; // initialize search Text

            if (AllowSpecial == null)// check if Allowspecial characters contains in array
                AllowSpecial = 1;

            if (source == 'patient') { // checked source if its patient
                TextBox = 'ctl00_PageContent_txtPatientNoMain'; // set obj name
            }
            else {
                TextBox = "ctl00_PageContent_txtSearchString"; //set toolbar search text obj name
            }
            if (TextBox.length > 0) {
               
                SearchString = document.getElementById(TextBox).value; // get the search text value
                if ((SearchString != '')) {
                    for (var i = 0; i < splchars.length; i++) { // check the special chars length and validate the string
                        if (SearchString.indexOf(splchars[i]) > -1) {
                            alert("NOT ALLOWING PATIENT ID SEARCH WITH SPECIAL CHARACTERS");
                            document.getElementById(TextBox).value = '';
                            Sender = 1;
                            return false;
                        }
                    }
                   
                }
            }
            
            return true;
        }


        function ClearDates(sender, args) {


            InputExisting1("1");

            var date1 = $find("ctl00_PageContent_txtadmdate").get_dateInput().get_selectedDate();

            var date2 = $find("ctl00_PageContent_txtdchrgdate").get_dateInput().get_selectedDate();
            if (date1 > date2) {
                alert('From Date should be less than to date');
                $find("ctl00_PageContent_txtadmdate").get_dateInput().clear();
                document.getElementById('ctl00_PageContent_btnSearch').style.display = "none"; //fn make the grid visible False
                document.getElementById('ctl00_PageContent_btnExporttoExcel').style.display = "none"; //fn make the grid visible False
                document.getElementById('ctl00_PageContent_btnExporttoExcelHidden').style.display = "none"; //fn make the grid visible False
                document.getElementById('ctl00_PageContent_GrdBillsDetails').style.visible = false; //fn make the grid visible False
                return false;
            }
            return true;
        }

        function Validateacknowledge() {

            if ($get<%=hdnOrdertype.ClientID %>.value == "0") {


                TextBox = "ctl00_PageContent_grdBillsDetails";
                var gridView = document.getElementById(TextBox);
                var len = gridView.rows.length - 1;
                var count = 0;
                for (var i = 1; i <= len; i++) {
                    idrow = "";
                    idrow = "ctl00_PageContent_grdBillsDetails_ctl" + (i + 1) + "_";

                    var chk = document.getElementById(idrow + "chkPayment");
                    {
                        if (chk.checked) {
                            count = 1;
                            document.getElementById('ctl00_PageContent_txtRctno').value = 'PR/';
                            //Reason field 
                            var reason = document.getElementById(idrow + "lblreson").innerHTML;
                            //description field
                            var desc = document.getElementById(idrow + "txtDescription");
                            if (desc != null) {

                                if ((document.getElementById(idrow + "txtDescription").value == "" ||
                 document.getElementById(idrow + "txtDescription").value == null) && (reason != 12 && reason != 13)) {
                                    alert('Please enter the reason in the Description field');

                                    return false;
                                }
                            }
                        }
                    }
                }
                if (count == 0) {
                    alert("Please select atleast one item ");
                    return false;
                }
                return true;
            }

        }

    

    </script>

</asp:Content>
