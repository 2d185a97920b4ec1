<%@ Page Language="VB" AutoEventWireup="false" CodeFile="antenatalcourse.aspx.vb"
    EnableEventValidation="false" Inherits="EMR_AntenatalCourse" MasterPageFile="~/Include/Master/IP_MasterPage.master"
    ViewStateEncryptionMode="Never" EnableViewStateMac="false" %>

<%@ Register Src="include/EMRInputs.ascx" TagName="EMRInputs" TagPrefix="uc1" %>
<%@ Register Src="~/EMR/include/EMR_Comment.ascx" TagName="EMR_Comment" TagPrefix="uc1" %>
<asp:Content ID="Content1" ContentPlaceHolderID="CPHID" runat="Server">
    <script type="text/javascript">
        <%=LoadOnce %>

        document.onkeydown = KeyDownHandler;

        var _PostBackValidate = new PostBackValidate(Page_ClientValidate);

        function TrapDocUpdate() {
            var e = arguments[0];

            var Errstring = new PostBackValidate(PatientOtherInfo_ClientValidate);
            Page_IsValid = true;
            return Errstring;

        }

        // The initial width and height
        var defaultWidth = 0;

        function generate() {
            var item = document.getElementById('divResult');

            // make the element resizable. if the second argument is true (like a boolean), allthough you can see nothing, the element gets resizeHandles on the left and on the right side. With elem.resizable("destroy") the resize ability is destroyed.
            if (arguments[0] === true) item.resizable();
            else if (arguments[0] === false) item.resizable("destroy");
                // create the resizable. you can set several options. in this case the element is resizable between 100 and 300 pixels, has a grid ([x, y] format) of 10 pixels, an aspect ratio and is only resizable on the x-axis. see the jqueryui documentation for some more information.
            else item.resizable({ handles: 's', minHeight: 300, containment: 'parent' });

        }

        var gindex = 0;
        var Removeindex = 0;
        var xmlindex = 0;
        var CounselingIndex = 0;
        var AptFollowupIndex = 0;

        function callback(param) {

            if (param.length > 0) {
                <%=Alert("param")%>
            }
        }

        function Close() {
            window.close();
            window.parent.closeModal();
        }

        function ShowReport() {
            window.open('<%= ResolveClientUrl("~/RPT/RPTViewer.aspx")%>?FromDate=P6&ToDate=8&PatientType=8', 'ANTENATALADMISSION', 'toolbar=0,scrollbars=1,location=0,statusbar=0,menubar=0,resizable=1,width=1180, height=800,left=0,top=0');
        }

        function showModalPopUp() {
            showModal('IncomingReferralForm.aspx?MenuContext=IncomingRef', true);

        }
    </script>
    <style type="text/css">
        body, html
        {
            overflow-y: hidden;
            overflow-x: hidden;
        }
        .Summaryentryclass .Entryclass
        {
            line-height:20px;
            padding:5px 5px 0px 0px;
        }
    </style>
    <asp:HiddenField ID="hidTEMR_TEMP_KEY" runat="server" />
    <asp:HiddenField ID="hidTTM_KEY" runat="server" />
    <asp:HiddenField ID="hidTAC_IPNO" runat="server" />
    <asp:HiddenField ID="hidTAC_OPNO" runat="server" />
    <asp:HiddenField ID="hidedit" runat="server" />
    <asp:HiddenField ID="hidAct_Key" runat="server" />
    <asp:HiddenField ID="hidview" runat="server" Value="0" />
    <asp:HiddenField ID="hidprofile" runat="server" Value="0" />
    <asp:HiddenField ID="hidOPKEY" runat="server" />
    <asp:HiddenField ID="hidAC_FHR" runat="server" />
    <asp:HiddenField ID="hidAC_PLACE" runat="server" />
    <asp:HiddenField ID="hidAC_METHOD" runat="server" />
    <asp:HiddenField ID="hidAC_DURATION" runat="server" />
    <asp:HiddenField ID="hidAC_MOLDING" runat="server" />
    <asp:HiddenField ID="hidAC_EPISIO" runat="server" />
    <asp:HiddenField ID="hidAC_BLOODLOSS" runat="server" />
    <asp:HiddenField ID="hidAC_HEMODYNAMIC" runat="server" />
    <asp:HiddenField ID="hidAC_BP" runat="server" />
    <asp:HiddenField ID="hidAC_PULSE" runat="server" />
    <asp:HiddenField ID="hidAC_PPH" runat="server" />
    <asp:HiddenField ID="hidAC_INDUCTION" runat="server" />
    <asp:HiddenField ID="hidLabour_Follow_up_Key" runat="server" />
    <asp:HiddenField ID="hidanc_preg_key" runat="server" />
    <asp:HiddenField ID="hidlabPartographKey" runat="server" />
    <asp:HiddenField ID="hidgrkey" runat="server" />
    <div class="BoxView" style="margin-top:5px;width: 99%;" runat="server" id="div1">
        <table>
            <tr>
                <td>
                    <uc1:EMR_Comment ID="EMR_Comment" runat="server" lblname="Comment - Entry" />
                </td> 
                <td id="disppreg" runat="server" visible="false" style="padding-left:10px;">
                      <span class="BoxView" style="float: left;">
                            <asp:Label ID="lblPregNoDisplay" Style="font-weight: bold;font-size:13px;" runat="server"></asp:Label>
                            <asp:Label ID="lblPregNoHidden" Style="display: none;" runat="server"></asp:Label>
                    </span> 
                </td>
            </tr>
        </table>
    </div>
    
    <div class="BoxView FirstBoxViewDiv" style="width: 99%;" runat="server" id="divid">
        <div style="width: 20%; float: left;">
            <asp:Label ID="lblRgno" runat="server" Font-Bold="true" ForeColor="black" Style="display: inline-block;">
            </asp:Label>
        </div>
        <div style="width: 12%; float: left;">
            <asp:Label ID="lblIPNoDisplay" runat="server" Style="display: inline-block; width: 100%;"></asp:Label>
            <asp:Label ID="lblIPNohidden" runat="server" Style="display: none;"></asp:Label>
        </div>
        <div style="width: 15%; float: left;">
            <asp:Label ID="lblAdmDateDisplay" runat="server" Style="display: inline-block; width: 100%;"></asp:Label>
            <asp:Label ID="lblDOAHidden" runat="server" Style="display: none;"></asp:Label>
        </div>
        <div style="width: 12%; float: left;">
            <asp:Label ID="lbldeptdisp" runat="server" Style="display: inline-block; width: 100%;"></asp:Label>
            <asp:Label ID="lbldept" runat="server" Style="display: none;"></asp:Label>
        </div>
        <div style="width: 6%; float: left;">
            <asp:Label ID="lblSex" runat="server" Style="display: inline-block; width: 100%;"></asp:Label>
        </div>
        <div style="width: 19%; float: left;">
            <asp:Label ID="lblvstName" runat="server"></asp:Label>
        </div>
        <div style="width: 13%; float: left;">
            <asp:Label ID="lblAgeDisplay" Style="display: inline-block; width: 100%;" runat="server"></asp:Label>
            <asp:Label ID="lblAgeHidden" Style="display: none; width: 100%;" runat="server"></asp:Label>
        </div>
        <div style="width: 16%; float: left; margin-top:-6px;">
            <asp:LinkButton ID="lnkButtonShowAllergyPopup" runat="server" Text="View Allergy"></asp:LinkButton>
        </div>
    </div>
    <div class="Spacer">
    </div>
    <div id="container" runat="server" style="width: 99%;">
        <input type="hidden" id="ctlpostback" runat="server" value="-1" />
        <div id="divData" runat="server" style="min-height: 30px; max-height: 85px; width: 99%;
            overflow-y: auto; color: Black; vertical-align: top; border: 1px solid gray;">
        <asp:Label ID="lblReview" runat="server" ForeColor="#444444" Font-Bold="true" Style="position: relative;
                                    float: right; margin: 5px; display:inline;">Review By Date:
                                <input type="text" id="txtReviewDate" runat="server" class="defaultfocus" readonly="readonly" tabindex="7"
                                    style="width: 20%;" data-validation-type="MMDDYY" />
        </asp:Label>
        </div>
        <div class="section-divide">
        </div>
        <div class="YellowFormMsg" runat="server" id="divpartoghistory" style="height: auto;">
            <div style="width: 20%; float: left;">
                <asp:Label Font-Bold="true" runat="server" ID="lblPregVisitNo" ForeColor="black"
                    Style="display: inline-block;"></asp:Label>
            </div>
            <div style="width: 20%; float: left; overflow: auto; white-space: pre-wrap;" runat="server"
                id="divNewLabTherapeutic">
            </div>
            <div style="float: right; margin-right: 10%;">
                <img id="showprevious" runat="server" src="~/EMR/Image/Previous-16.png" alt="showprevious" />
                <img id="showNext" runat="server" src="~/EMR/Image/Next-16.png" alt="showNext" />
            </div>
        </div>
        <div class="Spacer">
        </div>
        <div id="EnableTemplate" runat="server" style="margin-left:0px;">
            
        </div>
        <div class="Spacer"></div>
        <div style="display:inline; margin-left: 10px; border-right: #6485b3 thin solid;
                    border-top: #6485b3 thin solid; border-left: #6485b3 thin solid; width: 95%;
                    border-bottom: #6485b3 thin solid;">
                 <div class="ContentTabContainer-Override" >
                      <div  id="tabFirst">
                        <ul>
                         <li id="liInputs" runat="server">Inputs</li>
                        </ul>
                     </div>
                </div>  
        <table id="TABLE1" runat="server" width="100%" cellpadding="0" cellspacing="0">
            <tr>
                <td style="vertical-align: top;">
                    <uc1:EMRInputs ID="EMRInputs" runat="server" />
                </td>
               
                <td style="width: 20%; vertical-align: top;">
                   <div  id="tabSecond">
                        <ul>
                           <li id="liDiagnosis" runat="server">Diagnosis</li>
                           <li id="liHin" runat="server">Lab</li>
                        </ul>
                    </div>
                    <div id="Div15" runat="server" style="overflow-y: auto; overflow-x: hidden; height: 390px;">
                    </div>
                </td>
                <td style="width: 20%; vertical-align: top;">
                   <div  id="tabThird">
                        <ul>
                            <li id="liVitals" runat="server">Summary</li>
                            <li id="liMeasurements" runat="server">Measurements</li> 
                        </ul>
                    </div>
                    <div id="Div19" runat="server" style="overflow-y: auto; overflow-x: hidden; height: 390px;">
                      
                        
                    </div>
                </td>
            </tr>
        </table>
        </div>
    </div>
    <script type="text/javascript">

        function IsValidTime(timeStr, target) {
            if (!timeStr.match(/^(([0-1]{1}[0-3]{1}|[0-9]{1})(:[0-5]{1})[0-9]{1}([\s][aApP][mM])?){0,1}$/gi)) { //check hh:mm(space)am
                if (!timeStr.match(/^(2[0-4]|[01]?[0-9]):([0-5]?[0-9])(:([0-5]?[0-9]))?$/gi)) { //hh:mm amount of time only
                    <%=Alert("Please Enter in HH:MM format")%>
                    target.value="";
                    target.focus();
                }
            }
        }
        function ChkDate(V, TargetTextBox) {
            var date = TargetTextBox.value.split('/');
            if ((date[0] <= 31) && (date[0] > 0 && date[0] != '' && NumberOnly(date[0]))) {

            }
        }
        function ChkMonth(V, TargetTextBox) {
            var date = TargetTextBox.value.split('/');
            if ((date[1] <= 12) && (date[1] > 0 && date[1] != '' && NumberOnly(date[1]))) {

            } 
        }
    </script>
</asp:Content>
