<%@ Page Language="VB" AutoEventWireup="false" CodeFile="AntenatalCourse.aspx.vb" Inherits="EMR_AntenatalCourse" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <title>Antenatal Course</title>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        function printSummaryDetails() {
            var ptNo = '<%= HttpUtility.JavaScriptStringEncode(Request("HideUrine"))%>';
            var vinNo = '<%= HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>';
            var docode = '<%= HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
            var opnKey = $("#hidOPNKey").val();
            window.parent.$("#divTreatmentprint").show();
            window.parent.$("#divTreatmentprint").attr('src', "PrintPreview.aspx?Page=ANTENATALSUMMARY&PT_NO=" + '<%= HttpUtility.JavaScriptStringEncode(Request("PT_NO"))%>' + '&OPN_KEY=' + opnKey + "&DoCode=" + '<%= HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>');
        }

        function popupclose() {
            window.parent.$("#EMRLoading").hide();
            window.parent.$("#divDiabetesLabResult").hide();
            window.parent.$("#divDiabeticLabresultIframe").attr("src", "");
        }
        function SearchText() {
            if ($("#txtTemplatesearch").val() != "") {
                $('button.folder-toggler').text('+');
                $('ul.folder').hide();
                SearchTemplateText('.treeview', '#txtTemplatesearch', $('#hdnAddTemplate').val(), 'TEMPLATELIST', '<%= HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>', '', '', opncasedate);
            }
            else {
                ShowAlertMessage("Template Search", "Enter the Text to Search the template");
            }
        }
        function ClearSearch() {
            $('#txtTemplatesearch').val("");
            $(".btnAddTemplate").hide();
            $("#Templistdiv").show();
            $("#Searchresultdiv").hide();
            $("#txtTemplatesearch").val("");
            GetTemplateList();
        }
        function TemplateSearch() {
            $(".btnAddTemplate").hide();
            $("#Templistdiv").hide();
            $(".divbtnresult").show();
            $("#Searchresultdiv").show();
            $(".divbtnAdd").hide();
            if ($('#txtTemplatesearch').val().trim() == "") {
                $("#txtTemplatesearch").focus();
                return false;
            }
            else {
                SearchText();
            }
        }


    </script>
</head>
<body class="bodydefault">
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
     <asp:UpdateProgress ID="updateProgress1" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus" style="top: 40px">
                    Working...Please Wait...
                </div>
            </ProgressTemplate>
        </asp:UpdateProgress>
    <div id="divTitle" class="TitleDisplay" runat="server">
        Antenatal Course
    </div>
    <input type="hidden" id="hdnChanged" runat="server" />
  <table class="PTtable" style="width: 100%; margin-top: -3px;">
        <tr>
            <td style="width: 12%;">
                Gravida
            </td>
            <td style="width: 11%;">
                <input type="text" id="txtGravida" style="width: 90%;" maxlength="10" runat="server" />
            </td>
            <td style="width: 8%;">
                Para
            </td>
            <td style="width: 5%;">
                <input type="text" id="txtPara" style="width: 90%; " maxlength="10" runat="server" />
            </td>
            <td style="width: 15%;">
                Living Children
            </td>
            <td style="width: 5%;">
                <input type="text" id="txtlivebirth" style="width: 90%;" maxlength="2" onkeypress="return numOnly(event)" runat="server" />
            </td>            
            <td style="width: 13%;">
                Total Abortions
            </td>
            <td style="width: 5%;">
                <input type="text" id="txttotabortions" style="width: 90%;" maxlength="2" onkeypress="return numOnly(event)" runat="server" />
            </td>
            <td style="width: 9%;">
                Ectopic
            </td>
            <td style="width: 5%;">
                <input type="text" id="txtEctopic" style="width: 90%;" maxlength="2" onkeypress="return numOnly(event)" runat="server" />
            </td>
              <td style="width: 11%;">
                Still Births
            </td>
            <td style="width: 5%;">
                <input type="text" id="txtStillbirths" style="width: 90%;" maxlength="2" onkeypress="return numOnly(event)" runat="server" />
            </td>
        </tr>
    </table>
  
    <table class="PTtable" style="width: 100%; margin-top: -3px;">
        <tr>
            <td style="width: 6.6%;">
                Occupation
            </td>
            <td style="width: 12%;">
                <input id="txtwifeoccupation" maxlength="25" style="width: 95%;" runat="server" />
            </td>
            <td style="width: 8%;">
                Socio economic
            </td>
            <td style="width: 12%;">
                <input id="txthusoccupation" maxlength="25" style="width: 95%;" runat="server" />
            </td>
            <td style="width: 6.5%;">
                Blood Group
            </td>
            <td style="width: 12%">
                <input id="txtHusbandBG" maxlength="25" style="width: 95%;" runat="server" />
            </td>
            <td style="width: 45%">
                <div id="divconfirmation" title="Confirmation" style="width: 20%; text-align: center; padding-top: 3%; padding-bottom: 2%; font-size: 12px; font-weight: bold; display: none;" runat="server">
                        </div>
            </td>
        </tr>
    </table>
    <table class="PTtable" style="width: 100%;">
         <tr>
            <td style="width:9%;">
                 Diagnosis
            </td>
            <td>
                 <textarea name="txtOtherDiagnosis" maxlength="3990" class="clstextarea Dictionary EnableTemplate EMRTemplate" data-templtype="DIAGNOSIS" rows="3" id="txtOtherDiagnosis"
                                style="width: 99%; height: 48px; max-height: 48px;resize: none;" runat="server"></textarea>
            </td>
        </tr>
        
        <tr>
            
            <td colspan="2">
                <asp:Repeater ID="rpHistoryHeader" runat="server">
                        <HeaderTemplate>
                        <div style="width: 100%; overflow: auto;">
                            <table class="PTtable" style="width: 100%; table-layout: fixed; margin-top: 2%;">
                                <tr>
                                    <td style="width: 4%; text-align: center;" rowspan="2">
                                        S.No
                                    </td>
                                    <td style=" text-align: center;" colspan="2">
                                        Postpartum Hemorrhage
                                    </td>
                                    <td style="width: 22%; text-align: center;" rowspan="2">
                                        Year
                                    </td>
                                    <td style="width: 8%; text-align: center;" rowspan="2">
                                        Sex
                                    </td>
                                    <td style="width: 13%; text-align: center;" rowspan="2">
                                        Gestational Age
                                    </td>
                                    <td style="width: 13%; text-align: center;" rowspan="2">
                                        Birth weight
                                    </td>
                                    <td style="width: 12%; text-align: center;" rowspan="2">
                                        Delivery Type
                                    </td>
                                    <td style="text-align: center;" rowspan="2">
                                        Birth Place
                                    </td>
                                </tr>
                                 <tr>
                                    <td style="width: 10%; text-align: center;">
                                        Post
                                    </td>
                                    <td style="width: 10%; text-align: center;">
                                        No
                                    </td>
                                </tr>
                        </HeaderTemplate>
                        <ItemTemplate>
                                <tr >
                                    <td style="text-align:center"><%# Container.ItemIndex + 1%>
                                        <input type="hidden" id="hidItemSlno" runat="server" value='<%# Container.DataItem("PP_SLNO")%>' />
                                    </td>
                                    <td>
                                        <input type="hidden" id="hidYear" runat="server" value='<%# Container.DataItem("PP_YEAR")%>' />
                                    </td>
                                    <td>
                                         <input type="hidden" id="hidGender" runat="server" value='<%# Container.DataItem("PP_GENDER")%>' />
                                    </td>
                                    <td style="text-align:center">
                                        <input type="hidden" id="hidGestAge" runat="server" value='<%# Container.DataItem("PP_GESTAGE")%>' />
                                    </td>
                                    <td>
                                       <input type="hidden" id="hidBirthWt" runat="server" value='<%# Container.DataItem("PP_BIRTHWT")%>' />
                                    </td>
                                    <td>
                                       <input type="hidden" id="hidDelType" runat="server" value='<%# Container.DataItem("PP_DELTYPE")%>' />
                                    </td>
                                    <td>
                                     <input type="hidden" id="hidBirthPlace" runat="server" value='<%# Container.DataItem("PP_BIRTHPLACE")%>' />
                                    </td>
                                </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </table></div>
                        </FooterTemplate>
                    </asp:Repeater>
                    
                        <div>
                <input type="hidden" id="hidNewflag" runat="server" value="F" />
                <input type="hidden" id="hdnPregMode" runat="server" />
                        </div>
            </td>
        </tr>
    </table>
    </form>
</body>
</html>
