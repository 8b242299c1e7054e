<%@ Page Language="VB" AutoEventWireup="false" CodeFile="AcknowledgedBatchProcessing.aspx.vb" Inherits="NS_DischargeRequest" %>
<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<head id="Head1" runat="server">
    <meta http-equiv="Page-Enter" content="blendTrans(Duration=0.1)" />
    <meta http-equiv="Page-Exit" content="blendTrans(Duration=0.1)" />
    <meta http-equiv="X-UA-Compatible" content="IE=11">

    <title>Melrora</title>

    <style type="text/css">
         .modal {
            display: none;
            position: fixed;
            z-index: 1;
            padding-top: 100px;
            left: 0;
            top: 0;
            width: 100%;
            height: 100%;
            overflow: auto;
            background-color: #000000c4;
        }

        .modal-content {
            position: relative;
            background-color: #fefefe;
            margin: auto;
            padding: 0;
            border: 1px solid #888;
            width: 80%;
            box-shadow: 0 4px 8px 0 rgba(0,0,0,0.2),0 6px 20px 0 rgba(0,0,0,0.19);
            -webkit-animation-name: animatetop;
            -webkit-animation-duration: 0.4s;
            animation-name: animatetop;
            animation-duration: 0.4s;
        }

        .closeA {
            color: white;
            float: right;
            font-size: 28px;
            font-weight: bold;
            padding: 1px 12px;
            background-color: #e41212;
        }

            .closeA:hover, .closeA:focus {
                color: #000;
                text-decoration: none;
                cursor: pointer;
            }

        .modal-header {
            padding: 2px 16px;
            background-color: #5cb85c;
            color: white;
        }

        .modal-body {
            padding: 2px 16px;
        }

        .modal-footer {
            padding: 2px 16px;
            background-color: #5cb85c;
            color: white;
        }
        #divLbl_CustName, #divLbl_DisCategory {
            padding: 4px 0 0px 12px!important;
            border: _none !important;
            border: 1px solid #dcdfda;
        }
        .TitleDisplay {
            font-size: 16px;
            color: #5b83ad;
            font-weight: bold;
            margin-bottom: 12px;
        }

        .mainContentArea {
            font-family: Arial;
            font-size: 9pt;
        }

        .spacing {
            margin-left: 9px;
            margin-right: 9px;
        }
 .chk5{
            position: relative;
            top: 1px;
            left: 5px;
        }

        .page_bg {
            background: #F8FCF8;
        }

        .checkboxStyle {
            width: 13px;
            padding-top: 10px;
        }

        .elem_center {
            padding-top: 10px;
            padding-right: 10px;
        }
        .bedshift_popup_txt2 {
             padding: 4px 0 0px 1px!important;
            border: _none !important;
            border: 1px solid #dcdfda;
        }
    </style>
</head>
<html>
<body class="page_bg" onkeydown="HotKeyCheck_Insurance(event.keycode);">
    <form id="form1" runat="server">
    <%=CylazaFx40.Sysatro.CAS.Client.Web.BrowserAnnotator.BrowserHiddenFields()%>
      <iframe id="CallingPageDivs" runat="server" ClientIDMode="Static" style="display: none; width: 700px; height: 700px;"></iframe>
     <asp:ScriptManager ID="ScriptManager1" runat="server" AsyncPostBackTimeout="2500">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
                <div class="divLoadStatus">
                    Processing.. Please Wait...
                </div>
            </ProgressTemplate>
    </asp:UpdateProgress>
    <div class="TitleDisplay" id="divtitle" runat="server">
                       Credit Bill Settlement
                    </div>
    <div class=" " style="padding: 3px; width: 100%; background-color: #dfdfdf; color: black; box-sizing: border-box; border-bottom: 1px solid #DDD9D9;" runat="server" id="divreceipt">
                           
                        
                            <table style="font-family:Tahoma;font-size: 12.5px;width: 100%; margin-bottom:1px" >
                                <tr>
                                    <td>RF/Receipt No<b> </b>
                                        <asp:TextBox runat="server" ID="txtRecNo" onkeypress="return NumbersOnly(event)" TabIndex="1" MaxLength="25" Style="width: 85%;" CssClass="Mandatory" pasteable="" />
                                    </td>
                                    <td>RF/Receipt Date<b> </b>
                                        <asp:TextBox runat="server" ID="txtRFDate" TabIndex="3" Style="width: 67%;"/>
                                    </td>
                                    <td><b>To</b>
                                        <asp:TextBox runat="server" ID="txtRTDate" TabIndex="4" Style="width: 75%;"/>
                                    </td>
                                    <td>
                                        <input class="chk5 checkboxStyle" tabindex="5" type="checkbox" id="chkWithbills" runat="server" style="display: none;" />
                                    </td>
                                    <td>
                                         <label id="lblwithbills" runat="server" class="" tabindex="6" style="display: none;">
                                            With Bills</label>
                                    </td>
                                    <td>
                                        <asp:Button ID ="btnSearch" runat ="server" Style="margin-top: 0px; display: none;" CssClass="NewButton"
                                            Text ="Search [Alt+R]" TabIndex="7" />
                                        <input type="button" id="btnSearchDummy" runat="server" accesskey="R" style="margin-top: 0px;" tabindex="7" value="Search [Alt+R]" class="NewButton" />
                                    </td>
                                    <td>
                                        <div class="spacing">
                                        <input type="checkbox" id="chkAllReceipt" runat="server" />
                                        <label for="chkAllReceipt">Receipt from all counters</label>
                                    </td>
                                    <td>
                                        <asp:Label ID ="lblCounter" runat ="server" Style="border-radius: 0px; cursor: pointer; display: normal; font-weight: bold;"
                                            CssClass="" Text ="Select Counter"/>
                                    </td>

                                </tr>
                            </table>
                            <input type="hidden" id="hdnDiscount" runat="server" />
                            <input type="hidden" id="hdn_decimal" runat="server" />
                            <input type="hidden" id="hdnDecimalVal" runat="server" value="0" />
                            <input type="hidden" id="hdnWriteOffLimit" runat="server" />
                            <input type="hidden" id="hdnWriteOffLimitFlag" runat="server" />
                            <input type="hidden" id="hdnRFDate" runat="server" />
                            <input type="hidden" id="hdnRTDate" runat="server" />
                            <input type="hidden" id="hdnverifybills" runat="server" />
                            <input type="hidden" id="hdnCounterCode" runat="server" />
                            <input type="hidden" id="hdnCounter" runat="server" />
                            <input type="hidden" id="hdntotalamt" runat="server" />
                            <input type="hidden" id="hidgrdid" runat="server" />
                            <input type="hidden" id="hdnmhcode" runat="server" />
                            <input type="hidden" id="hdn_url" runat="server" />
                            <input type="hidden" id="hdnPatientNo" runat="server" />
                            <input type="hidden" id="hdnUserShift" runat="server" />
                            <input type="hidden" id="hdnWriteOffRcptflag" runat="server" />                           
                        </div>
    <table style="font-family:Tahoma;font-size: 12.5px;width: 100%;">
        <tr>
            <td>
                <div id="txtRecieptNo" runat="server" tabindex="9" class="bedshift_popup_txt2 DivText" style="width: 20%!important"></div>
            </td>
            <td>
                <input type="text" id="txtRecDate" runat="server" tabindex="10" style="display: none; width: 100%!important" />
                <div id="divLbl_RecDate" runat="server" class="bedshift_popup_txt2 DivText" style="width: 100%!important">
                                                                </div>
            </td>
            <td>
                <input type="text" id="txtCustomer" runat="server" onkeyup="valid(this)" onblur="valid(this)" style="border-left: 3px solid red !important; width: 89%; display: none" tabindex="11" class="Mandatory" />
                <asp:TextBox runat="server" ID="divLbl_CustName" CssClass="bedshift_popup_txt2 DivText" />
            </td>
            <td>
                <input type="text" class="bedshift_popup_txt2 DivText" tabindex="13" id="divLbl_DisCategory" runat="server" />
            </td>
        </tr>
    </table>
    </form>
</body>
</html>
