<%@ Page Language="VB" AutoEventWireup="false" CodeFile="DialysisPlan.aspx.vb" Inherits="Dialysis_DialysisPlan" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server" id="Head1">
    <title>Dialysis Plan</title>
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
        type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery.min.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-ui.min.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery.datetimepicker.full.min.js"></script>
    <script type="text/javascript" src="DialysisPlan.js"></script>
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <script src="../jqueryui/js/jquery-DT-pagination.js" type="text/javascript"></script>
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />

    <script type="text/javascript">
        $(document).ready(function (e) {
            debugger;
            $Pt_No = '<%=HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>';
                var docode = '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
            $EntryDate = "<%=DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)%>";
            $('#EntryDate').text(FormatDateMethod($EntryDate));
            $('#Div_PatientIdentification').text($Pt_No);
            $('#Div_Age').text(1969);
            $IP_No = '<%=HttpUtility.JavaScriptStringEncode(Request("IpNo"))%>'; //$('#Div_IP_Number').text();
            // alert($IP_No);
            /*if ($Pt_No == "") {*/
            $Pt_No = '<%=HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>';
            $.ajax({
                type: "Post",
                contentType: "application/json; charset=utf-8",
                url: "../Webservice/PatientDetails.asmx/SelectConsultingDoctor",
                data: JSON.stringify({ Pt_No: $Pt_No, IP_No: $IP_No, DoCode: docode }),
                dataType: "JSON",
                async: false,
                success: function (msg) {
                    doctorded = msg.d;
                    debugger
                    if (doctorded != "Nil") {
                        for (var i = 0; i <= doctorded.length - 1; i++) {

                            $doccode = doctorded[i].DOCTORCODE;
                            $docname = doctorded[i].DOCTORNAME;
                            $dept = doctorded[i].DEPT_CODE;
                            $spec = doctorded[i].SPEC_CODE;
                            $Ward = doctorded[i].WARD

                        }

                        $DocCode = $doccode;
                        $Dept = $dept;

                        if (sessionStorage.PreviousPage == null || sessionStorage.PreviousPage == "") {
                            sessionStorage.PreviousPage = "E.R CLINICAL NOTES";
                        }

                    }
                }
            });
            $.ajax({
                type: "Post",
                contentType: "application/json; charset=utf-8",
                url: "../Webservice/EMR.asmx/GetPrimaryConsultant",
                data: JSON.stringify({ Pt_No: $Pt_No, IP_No: $IP_No }),
                dataType: "JSON",
                async: false,
                success: function (msg) {
                    doctorded = msg.d;
                    debugger
                    for (var i = 0; i <= doctorded.length - 1; i++) {
                        $DocCode = doctorded[i].DOCTORCODE;
                        $DocName = doctorded[i].DOCTORNAME;
                        $DeptCode = doctorded[i].DEPT_CODE;
                        $SpecCode = doctorded[i].SPEC_CODE;
                    }


                }
            });
            var flgvitalchart
        });
    </script>

</head>
<body>
    <div class="TitleDisplay">
        Dialysis Plan of Action <span id="EntryDate" runat="server"></span>
    </div>
    <form id="form1" runat="server">
    <asp:ScriptManager runat="server" ID="ScriptManager1">
    </asp:ScriptManager>
    <div id="tab_1_contents" class=" tab_contents_common tab_contents tab_border_common  ">
        <asp:UpdatePanel runat="server" ID="updatepanel2" style="height: 100%;">
            <ContentTemplate>
                <div style="width: 100%;">
                    <table style="width: 100%; border: 1px solid rgb(218, 207, 207); padding: 11px; vertical-align: top">
                        <tr>
                            <td>
                                <div class="lblwidth">
                                    <span>
                                        <input type="text" id="txtSlNo" style="width: 94%; /*margin-left: 28px; */" readonly=""
                                            runat="server" />
                                    </span>
                                </div>
                                <div class="lblwidth">
                                    Date
                                </div>
                                <div>
                                    <input type="text" id="txtstart_date" style="width: 150px;" readonly="" runat="server" />
                                </div>
                            </td>
                            <td>
                                <div class="lblwidth">
                                    Patient Name
                                </div>
                                <div>
                                    <input type="text" id="txtpatName" style="width: 150px; /*margin-left: 4px; */" readonly=""
                                        runat="server" />
                                </div>
                            </td>
                            <td>
                                <div class="lblwidth">
                                    Hospital No
                                </div>
                                <div>
                                    <input type="text" id="txtHospitalNo" style="width: 150px; /*margin-left: 11px; */"
                                        readonly="" runat="server" />
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth">
                                    Blood Group &nbsp;
                                </div>
                                <div>
                                    <asp:DropDownList ID="ddlBloodGroup" runat="server" Style="width: 158px;" />
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth">
                                    <span>HIV &nbsp;</span>
                                </div>
                                <select id="cmbHivConfirm" style="width: 54px; /*margin-left: 7%; */" runat="server">
                                    <option value="Y">Yes</option>
                                    <option value="N" selected="selected">No</option>
                                </select>
                            </td>
                            <td>
                                <input type="text" id="txtHivDate" style="width: 76px; margin-right: 2%;" class="dateclass"
                                    data-for="chkHIV" readonly="readonly" runat="server" />
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth" style="padding-right: 7%;">
                                    HCV
                                </div>
                                <select id="cmbhvc" style="width: 54px; /*margin-left: 5.5%; */" runat="server">
                                    <option value="Y">Yes</option>
                                    <option value="N" selected="selected">No</option>
                                </select>
                            </td>
                            <td>
                                <input type="text" id="txthcvDate" style="width: 76px; margin-right: 2%;" class="dateclass"
                                    data-for="chkHCV" readonly="readonly" runat="server" />
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth" style="padding-right: 3%;">
                                    HbsAg
                                </div>
                                <select id="cmbHbsAg" style="width: 54px; /*margin-left: 2.7%; */" runat="server">
                                    <option value="Y">Yes</option>
                                    <option value="N" selected="selected">No</option>
                                </select>
                            </td>
                            <td>
                                <input type="text" id="txtHbsAgDate" style="width: 76px; margin-right: 2%;" class="dateclass"
                                    data-for="chkHBsAg" readonly="readonly" runat="server" />
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth" style="padding-right: 3%;">
                                    HbsAb
                                </div>
                                <select id="cmbHbsAb" style="width: 54px; /*margin-left: 2.9%; */" runat="server">
                                    <option value="Y">Yes</option>
                                    <option value="N" selected="selected">No</option>
                                </select>
                            </td>
                            <td>
                                <input type="text" id="txtHbsAbDate" style="width: 76px; margin-right: 2%;" class="dateclass"
                                    data-for="chkHBsAb" readonly="readonly" runat="server" />
                            </td>
                            <td style="text-align: left">
                                <div class="lblwidth" style="padding-right: 3%;">
                                    Anti HBsAb
                                </div>
                                <div>
                                    <input type="text" id="txtAntiHBsAb" maxlength="50" style="width: 135px; margin-right: 2%;"
                                        runat="server" />
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div class="lblwidth" style="padding-right: 10px;">
                                    Dry Wt
                                </div>
                                <div>
                                    <input type="text" id="txtdryweight" style="width: 43px; margin-left: 12px;" readonly=""
                                        runat="server" /><label style="padding-left: 2px;">kgs</label>
                                </div>
                            </td>
                            <td style="white-space: nowrap">
                                <label style="font-weight: bold;">
                                    Patient Type</label>
                                <asp:RadioButtonList ID="rbtnlPatStatus" runat="server" RepeatDirection="Horizontal">
                                    <asp:ListItem Value="0">Acute</asp:ListItem>
                                    <asp:ListItem Value="1">Normal</asp:ListItem>
                                    <asp:ListItem Value="2">Chronic</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                            <td style="text-align: left;">
                                <div class="lblwidth" style="padding-right: 65px">
                                    <span style="font-weight: bold;">Pre Wt</span>
                                </div>
                                <div>
                                    <input type="text" maxlength="5" id="txtPreWght" onkeypress="return numDotOnly(event);"
                                        class="txtwidth limitCh" runat="server" /><label style="vertical-align: top;">
                                            kgs</label>
                                </div>
                            </td>
                            <td style="text-align: left; white-space: nowrap">
                                <div class="lblwidth" style="white-space: nowrap">
                                    <span style="font-weight: bold;">Post Wt</span>
                                </div>
                                <div style="padding-left: 3%;">
                                    <input type="text" maxlength="5" id="txtpostwght" class="txtwidth limitCh" onkeypress="return numDotOnly(event);"
                                        runat="server" /><label style="vertical-align: top;">kgs</label>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <label style="white-space: nowrap; font-weight: bold;">
                                            Pre BP</label>
                                    </div>
                                    <div style="vertical-align: middle">
                                        <input type="text" maxlength="5" id="txtpreBP" class="txtwidth limitCh" style="width: 50px; margin-left: 5px"
                                            onkeypress="return numDotOnly(event);" runat="server" />
                                        <input type="text" maxlength="5" id="txtpreDBP" class="txtwidth limitCh" style="width: 32px;"
                                            onkeypress="return numDotOnly(event);" runat="server" /><label style="vertical-align: baseline;
                                                font-size: 11px;"> mmhg</label>
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div class="lblwidth">
                                    <label style="font-weight: bold; white-space: nowrap">
                                        Post BP</label>
                                </div>
                                <div style="vertical-align: middle">
                                    <input type="text" maxlength="5" id="txtpostBP" class="txtwidth limitCh" style="width: 50px; margin-left: 0px;"
                                        onkeypress="return numDotOnly(event);" runat="server" />
                                    <input type="text" maxlength="5" id="txtDBP" class="txtwidth limitCh" style="width: 32px;"
                                        onkeypress="return numDotOnly(event);" runat="server" /><label style="vertical-align: baseline;
                                            font-size: 11px;"> mmhg</label>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div class="lblwidth">
                                    <label style="white-space: nowrap; font-weight: bold;">
                                        Machine</label>
                                </div>
                                <input type="text" maxlength="150" id="txtMachine" style="width: 57%;" class="txtwidth"
                                    runat="server" /><br />
                                <div class="lblwidth" style="padding-right: 43px">
                                    Dialyzer
                                </div>
                                <input type="text" maxlength="150" id="txtBrand" style="width: 57%;" class="txtwidth"
                                    runat="server" /><br />
                                <div class="lblwidth" style="padding-right: 13px;">
                                    Dialyzer Type
                                </div>
                                <input type="text" id="txtdialyser" maxlength="100" style="width: 57%;" class="txtwidth"
                                    runat="server" /><br />
                                <div class="lblwidth" style="padding-right: 33px;">
                                    Reuse No
                                </div>
                                <input type="text" id="txtReuseNo" maxlength="2" class="txtwidth" onkeypress="return numDotOnly(event);"
                                    runat="server" />
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left;">
                                    <div class="lblwidth" style="white-space: nowrap;">
                                        <label style="white-space: nowrap; font-weight: bold;">
                                            Blood tuning(s) used</label></div>
                                    <input type="text" id="txtBloodtubings" class="txtwidth" maxlength="2" style="margin-left: 5px;"
                                        onkeypress="return numDotOnly(event);" runat="server" /><br />
                                    <div class="lblwidth" style="padding-right: 68px">
                                        FBV &nbsp;
                                    </div>
                                    <input type="text" style="margin-left: -3px" id="txtFBV" class="txtwidth" maxlength="5"
                                        onkeypress="return numDotOnly(event);" runat="server" />
                                    <label>
                                        ml</label><br />
                                    <div class="lblwidth" id="lbloutcount" runat="server" style="text-align: left;padding-right: 13px">
                                        Out HD Count &nbsp;
                                    </div>
                                    <input type="text" id="txtoutsidetest" maxlength="5" class="txtwidth" onkeypress="return NumbersOnly(event);"
                                        runat="server" /><br />
                                    <div class="lblwidth">
                                        Last Dialysis Date
                                    </div>
                                    <input type="text" id="txtLastDate" maxlength="2" class="txtwidth" onkeypress="return numDotOnly(event);"
                                        runat="server" />
                                </div>
                            </td>
                            <td>
                                <div id="Div2" runat="server">
                                    <textarea class="multy" name="subjective" style="width: 90%; resize: none; max-height: 43px;"
                                        id="txtSubjective" runat="server" maxlength="500" placeholder="Subjective"></textarea>
                                </div>
                                <div id="div_commmorbidities" runat="server" style="height: 57px;">
                                    <asp:CheckBoxList ID="chkcommorbidities" runat="server" RepeatDirection="Horizontal"
                                        CssClass="chkChoice">
                                    </asp:CheckBoxList>
                                </div>

                            </td>
                        </tr>
                    </table>
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    <div id="tab_2_contents" class=" tab_contents_common tab_contents">
        <asp:UpdatePanel runat="server" ID="updatepanel1" style="height: 100%">
            <ContentTemplate>
                <div style="width: 100%;">
                    <table style="width: 100%; border: 1px solid rgb(218, 207, 207); vertical-align: top;
                        padding: 11px;">
                        <tr>
                            <td>
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="white-space: nowrap; text-align: left;">
                                        <span style="position: relative; left: 50px;">Pre Wt</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtobjPrewght" runat="server" maxlength="5" class="txtwidth limitCh Mandatory"
                                            style="/*margin-left: 15px; */width: 44px" onkeypress="return numDotOnly(event);" /><label>
                                                kgs</label>
                                    </div>
                                </div>
                            </td>
                            <td>
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Wt gain/ Hrs</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtobjwghtgain" maxlength="5" runat="server" class="txtwidth limitCh"
                                            readonly="" style="/*margin-left: 5px; */width: 44px" onkeypress="return numDotOnly(event);" /><label
                                                style="vertical-align: top;">kgs</label>
                                    </div>
                                </div>
                            </td>
                            <td>
                                <div class="lblwidth">
                                    <span style="white-space: nowrap;">BP-SBP</span>
                                </div>
                                <input type="text" id="txtobjSBP" maxlength="5" class="txtwidth limitCh" style="/*margin-left: 52px; */width: 44px"
                                    onkeypress="return numDotOnly(event);" runat="server" />
                            </td>
                            <td>
                                <input type="text" id="txtobjDBP" maxlength="5" runat="server" style="width: 44px;"
                                    class="txtwidth limitCh" onkeypress="return numDotOnly(event);" />
                            </td>
                            <td>
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span style="white-space: nowrap;">Pulse</span>
                                    </div>
                                    <div>
                                        <input type="text" maxlength="5" id="txtobjPulse" class="txtwidth limitCh" style="/*margin-left: 38px; */width: 44px"
                                            onkeypress="return numDotOnly(event);" runat="server" />
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="white-space: nowrap">
                                        <span>Temp</span>
                                    </div>
                                    <div style="vertical-align: middle">
                                        <input type="text" id="txtobjTemp" maxlength="5" class="txtwidth limitCh" style="/*margin-left: 3px; */width: 44px"
                                            onkeypress="return numDotOnly(event);" runat="server" />
                                        <label id="lblTempUnit" runat="server">
                                            <sup>o</sup>F</label>
                                    </div>
                                </div>
                            </td>
                            <td>
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Respiration</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtobjRespiration" maxlength="5" class="txtwidth limitCh" style="/*margin-left: 10px; */width: 44px"
                                            onkeypress="return numDotOnly(event);" runat="server" /></div>
                                </div>
                            </td>
                            <td>
                                <div class="lblwidth" style="white-space: nowrap">
                                    Dialysis Objectives
                                </div>
                                <asp:Repeater ID="rptrdialobjectives" runat="server">
                                    <HeaderTemplate>
                                        <table style="width: 97%; /*border: 1px solid rgb(218, 207, 207); */ padding: 11px; overflow: auto">
                                    </HeaderTemplate>
                                    <ItemTemplate>
                                        <tr>
                                            <td style="display: inline; width: 48%; float: left;">
                                                <input type="checkbox" runat="server" id="chkobjective" checked='<%# Container.DataItem("statusvalue") %>' />
                                                <label for="chkobjective">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("HQ_QUESTION"))) %></label>
                                                <input id="hdnQuesID" type="hidden" value='<%# Container.DataItem("HQ_ID") %>'
                                                    runat="server" />
                                            </td>
                                        </tr>
                                    </ItemTemplate>
                                    <AlternatingItemTemplate>
                                        <tr>
                                            <td style="display: inline; width: 48%; float: right; margin-bottom: 15px;">
                                                <input type="checkbox" runat="server" id="chkobjective" checked='<%# Container.DataItem("statusvalue") %>' />
                                                <label for="chkobjective">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("HQ_QUESTION"))) %></label>
                                                <input id="hdnQuesID" type="hidden" value='<%# Container.DataItem("HQ_ID") %>'
                                                    runat="server" />
                                            </td>
                                        </tr>
                                    </AlternatingItemTemplate>
                                    <FooterTemplate>
                                        </table>
                                    </FooterTemplate>
                                </asp:Repeater>
                            </td>
                        </tr>
                    </table>
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    <div id="tab_3_contents" class="tab_contents_common tab_contents ">
        <asp:UpdatePanel runat="server" ID="updatepanel3" style="height: 100%; box-sizing: border-box;">
            <ContentTemplate>
                <div style="width: 100%; height: 100%; ">
                    <table style="width: 100%; border: 1px solid rgb(218, 207, 207); vertical-align: top;
                        padding: 11px;">
                        <tr>
                            <td>
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Account Type</span>
                                    </div>
                                    <div>
                                        <asp:DropDownList ID="ddlAccType" runat="server" Style="/*margin-left: 65px; */ width: 100%;" />
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="padding-right: 20px;">
                                        <span>Site</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtAccSite" maxlength="50" runat="server" style="/*margin-left: 68px; */ width: 95%;" />
                                    </div>
                                </div>
                            </td>
                            <td colspan="2">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="">
                                        <span>Need Size</span>
                                    </div>
                                    <div>
                                        (A)<input type="text" maxlength="5" id="txtNeedSizeA" runat="server" style="/*margin-left: 3%; */ width: 50px;"
                                            onkeypress="return numDotOnly(event);" />
                                        (V)<input type="text" maxlength="5" id="txtNeedSizeV" runat="server" style="/*margin-left: 3%; */ width: 50px;"
                                            onkeypress="return numDotOnly(event);" />
                                    </div>
                                </div>
                            </td>
                            <td colspan="2" style="text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>AV Can By</span>
                                    </div>
                                    <div>
                                        <input type="text" maxlength="5" id="txtavcanby" runat="server" style="/*margin-left: 3%; */ width: 95%;"
                                            autocomplete="off" />
                                        <input type="hidden" id="hidavcanby" runat="server" /></div>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Cath.Prep.By</span>
                                    </div>
                                    <div>
                                        <input type="text" maxlength="5" id="txtcatprepby" runat="server" style="/*margin-left: 3%; */ width: 95%;" />
                                        <input type="hidden" id="hidcathprepby" runat="server" /></div>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div style="float: left;">
                                    <div class="lblwidth">
                                        <span>Primed/Donned By</span>
                                    </div>
                                    <div>
                                        <input type="text" maxlength="5" id="txtprimdonby" runat="server" style="/*margin-left: 3%; */ width: 95%;" />
                                        <input type="hidden" id="hidprimdonby" runat="server" />
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <asp:Repeater ID="rptraccessstatus" runat="server">
                                    <HeaderTemplate>
                                        <table style="width: 90%;">
                                    </HeaderTemplate>
                                    <ItemTemplate>
                                        <tr>
                                            <td style="vertical-align: middle; text-align: left">
                                                <input type="checkbox" runat="server" id="chkaccstatus" checked='<%# Container.DataItem("statusvalue") %>' />
                                                <label for="chkaccstatus">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("HQ_QUESTION"))) %></label>
                                                <input id="hdnAccId" type="hidden" value='<%# Container.DataItem("HQ_ID") %>'
                                                    runat="server" />
                                            </td>
                                        </tr>
                                    </ItemTemplate>
                                    <AlternatingItemTemplate>
                                        <tr>
                                            <td style="display: inline; float: right; text-align: right">
                                                <input type="checkbox" runat="server" id="chkaccstatus" checked='<%# Container.DataItem("statusvalue") %>' />
                                                <label for="chkaccstatus">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("HQ_QUESTION"))) %></label>
                                                <input id="hdnAccId" type="hidden" value='<%# Container.DataItem("HQ_ID") %>'
                                                    runat="server" />
                                            </td>
                                        </tr>
                                    </AlternatingItemTemplate>
                                    <FooterTemplate>
                                        </table>
                                    </FooterTemplate>
                                </asp:Repeater>
                            </td>
                            <td>
                                <div class="lblwidth">
                                    <span>Bathing Conditions</span>
                                </div>
                                <div style="width: 90%;">
                                    <asp:RadioButtonList ID="rbtnlbathCond" runat="server" RepeatDirection="Horizontal">
                                        <asp:ListItem Value="B" Selected="True">Bicarbonate</asp:ListItem>
                                        <asp:ListItem Value="A">Acetate</asp:ListItem>
                                    </asp:RadioButtonList>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="white-space: normal;">
                                        <span style="white-space: nowrap">Blood Flow Rate (BFR)</span>
                                    </div>
                                    <div>
                                        <input type="text" maxlength="4" id="txtBolldflowrate" runat="server" style="/*margin-left: 19px; */ width: 75px;"
                                            onkeypress="return numDotOnly(event);" /><label style="vertical-align: top;">ML/MIN</label>
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Duration</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtDuration" runat="server" maxlength="5" style="width: 75px; /*margin-left: 13px; */"
                                            onkeypress="return numDotOnly(event);" /><label style="vertical-align: top;">min</label>
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Dialysate FR (DFR)</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtdialflowrate" runat="server" maxlength="4" style="width: 75px;"
                                            onkeypress="return numDotOnly(event);" /><label style="vertical-align: top;">ML/MIN</label>
                                    </div>
                                </div>
                            </td>
                            <td style="white-space: nowrap; text-align: left">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth" style="white-space: nowrap">
                                        <span>Current Machine Used</span>
                                    </div>
                                    <div style="white-space: nowrap">
                                        <input type="text" id="txtCurMachineUsed" style="width: 65%;" runat="server" />
                                        <input type="hidden" id="hidCurMachineUsedCode" runat="server" /></div>
                                </div>
                                <br />
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Brand </span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtCurBrand" style="width: 65%;" runat="server" />
                                        <input type="hidden" id="hidCurBrandCode" runat="server" /></div>
                                </div>
                                <br />
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Dialyzer Type&nbsp;</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtCurDialiserType" style="width: 65%;" runat="server" />
                                        <input type="hidden" id="hidCurDialiserTypeCode" runat="server" /></div>
                                </div>
                                <br />
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Reuse No </span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtCurReuseNo" onkeypress="return numDotOnly(event);" style="width: 65%;"
                                            maxlength="2" runat="server" /></div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Conductivity</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtconductivity" runat="server" style="width: 75px;" onkeypress="return numDotOnly(event);"
                                            maxlength="4" /><label style="vertical-align: top;">ML/MIN</label>
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Dialysate K+</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtdialysatek" runat="server" style="width: 75px;" maxlength="20" /><label
                                            style="vertical-align: top;"></label>
                                    </div>
                                </div>
                            </td>
                            <td style="text-align: left;">
                                <div style="float: left; margin-right: 10px;">
                                    <div class="lblwidth">
                                        <span>Edema</span>
                                    </div>
                                    <div>
                                        <input type="text" id="txtedema" maxlength="23" runat="server" style="width: 75px;" /></div>
                                </div>
                            </td>
                        </tr>
                    </table>
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    <div id="tab_4_contents" class="tab_contents_common tab_contents ">
        <div id="divAnticoagAndMedication" style="width: 100%; height: 100%; box-sizing: border-box;">
            <asp:UpdatePanel runat="server" ID="updatepanel4" style="height: 100%">
                <ContentTemplate>
                    <div style="text-align: left; width: 100%;">
                        <table style="width: 100%; border: 1px solid rgb(218, 207, 207); vertical-align: top;
                            padding: 11px;">
                            <tr>
                                <td style="vertical-align: top">
                                    <label style="font-weight: bold;">
                                        Bolus</label>
                                    <input type="text" id="txtBolus" maxlength="5" runat="server" style="width: 100px; margin-left: 14px; margin-right: 30px;"
                                        onkeypress="return numDotOnly(event);" />
                                </td>
                                <td>
                                    LMWH<input type="text" maxlength="10" id="txtLMWH" runat="server" style="width: 100px; margin-left: 30px; margin-right: 5px;"
                                        onkeypress="return numDotOnly(event);" />
                                </td>
                                <td>
                                    UF Goal
                                    <input type="text" maxlength="90" id="txtUFGoal" runat="server" style="width: 100px; margin-left: 9px;" />
                                </td>
                                <td style="vertical-align: top">
                                    <label style="font-weight: bold;">
                                        Infusion</label>
                                    <input type="text" maxlength="5" id="txtInfusion" runat="server" style="width: 100px; margin-left: 2px; margin-right: 30px;"
                                        onkeypress="return numOnly(event);" />
                                </td>
                                <td colspan="1">
                                    Type &nbsp;
                                    <asp:DropDownList ID="ddlHeparinTypes" Style="margin-left: 32px; width: 108px;" runat="server">
                                        <asp:ListItem>--Select--</asp:ListItem>
                                    </asp:DropDownList>
                                </td>
                                <td>
                                    UF Profile
                                    <input type="text" id="txtUFProfile" style="width: 100px;" maxlength="3" onkeypress="return numDotOnly(event);"
                                        runat="server" />
                                </td>
                                <td style="vertical-align: top">
                                    <input type="checkbox" id="chkheparinfree" style="margin-left: 4px;" runat="server" />
                                    <span>Heparin Free</span>
                                </td>
                                <td>
                                    <asp:TextBox ID="txtHeparinFreeReason" runat="server" Style="display: none; resize: none"
                                        Rows="2" Columns="50" MaxLength="150" TextMode="MultiLine" placeholder="Heparin Free Reason" />
                                </td>
                            </tr>
                        </table>
                        <div style="width: 100%;">
                            <asp:Repeater ID="rptrProcedures" runat="server">
                                <HeaderTemplate>
                                    <table id="vitaltable" class="multcol" style="border-collapse: collapse;">
                                </HeaderTemplate>
                                <ItemTemplate>
                                    <tr>
                                        <td class='' style="width: 2%;">
                                            <input id="hdnMediSlno" type="hidden" value='<%# Container.DataItem("slno") %>'
                                                runat="server" />
                                            <input id="hdnMedicode" type="hidden" value='<%# Container.DataItem("IT_CODE") %>'
                                                runat="server" />
                                            <input id="hdnMediName" type="hidden" value='<%# Container.DataItem("ITC_DESC") %>'
                                                runat="server" />
                                            <input id="hdnRemarks" type="hidden" value='<%# Container.DataItem("DMC_REMARKS") %>'
                                                runat="server" />
                                            <input id="hdnMedSlno" type="hidden" value='<%# Container.DataItem("DMN_SLNO") %>'
                                                runat="server" />
                                            <input id="hdnItemCancel" type="hidden" value='<%# Container.DataItem("ItemCancel") %>'
                                                runat="server" />
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(Container.DataItem("slno")), "", Container.DataItem("slno")))) %>
                                        </td>
                                        <td class='' style="width: 1%">

                                        </td>
                                        <td class='' style="width: 50%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ITC_DESC"))) %>
                                        </td>
                                        <td style="width: 20%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("DMC_REMARKS"))) %>
                                        </td>
                                        <td style="width: 10px;">
                                            <asp:ImageButton ID="DietListingimgEdit" runat="server" ImageUrl="../Img/Edit.png"
                                                Style="padding: 2px" CommandName="EditRow" CssClass="NewButton" ToolTip="Edit Item"
                                                CommandArgument='<%# Container.DataItem("slno") %>' />
                                        </td>
                                        <td class='' style="width: 10px">
                                            <asp:ImageButton ID="DietListingimgDelete" title="Clear" Style="padding: 0px; cursor: pointer;"
                                                CssClass="NewButton" CommandArgument='<%# Container.DataItem("slno") %>'
                                                runat="server" ImageUrl="../Img/Clear.png" ToolTip="Delete Row" CommandName="DeleteRow" />
                                        </td>
                                    </tr>
                                </ItemTemplate>
                                <FooterTemplate>
                                    <tr>
                                        <td>
                                            <input type="hidden" id="hidFootItemSlno" value="" runat="server" />
                                            <input type="hidden" id="hidFooterSerialNo" value="NIL" runat="server" />
                                            <input type="hidden" id="hidFooterItemCancel" value="I" runat="server" />
                                            <input type="hidden" id="hidFooterDietOrder" value="" runat="server" />
                                        </td>
                                        <td>

                                            <input type="hidden" id="hidFooterMedCode" runat="server" />
                                        </td>
                                        <td>
                                            <input type="text" id="txtMedDesc" style="width: 96%;" runat="server" />
                                            <input type="hidden" id="hidFooterMedDesc" runat="server" />
                                        </td>
                                        <td>
                                            <input type="text" id="txtRemarks" style="width: 90%;" runat="server" />
                                            <input type="hidden" id="hidfooterRemarks" runat="server" />
                                        </td>
                                        <td class='' style="width: 10px">
                                            <asp:ImageButton ID="DietListingImagebtnAdd" CssClass="NewButton" ToolTip="Add Item"
                                                Style="padding: 2px" runat="server" ImageUrl="../Img/OK.png" CommandName="AddRow"
                                                TabIndex="9" />
                                        </td>
                                    </tr>
                                    </table>
                                </FooterTemplate>
                            </asp:Repeater>
                        </div>
                    </div>
                </ContentTemplate>
            </asp:UpdatePanel>
            <div style="float: left; width: 100%; display: none">
                <asp:UpdatePanel runat="server" ID="updatepanel5" style="height: 100%">
                    <ContentTemplate>
                        <div id="div1">
                            <div class="lblwidth" style="white-space: nowrap">
                                Vaccination
                            </div>
                            <div>
                                <textarea id="txtoutsidevaccination" runat="server" style="resize: none; width: 75%; height: 75px;"
                                    maxlength="500"></textarea>
                            </div>
                        </div>
                        <div style="">
                            <asp:Repeater ID="rptHisVacc" runat="server">
                                <HeaderTemplate>
                                    <table style="width: 90%;">
                                </HeaderTemplate>
                                <ItemTemplate>
                                    <tr>
                                        <td style="width: 1%;">
                                            <%# Container.ItemIndex + 1 %>
                                        </td>
                                        <td style="width: 20%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("VACCINATION"))) %>
                                        </td>
                                        <td style="width: 20%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("given_date"))) %>
                                        </td>
                                        <td style="width: 19%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("USC_NAME"))) %>
                                        </td>
                                        <td style="width: 20%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("END_DueDATE"))) %>
                                        </td>
                                        <td style="width: 20%;">
                                            <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NURSE_REMARKS"))) %>
                                        </td>
                                    </tr>
                                </ItemTemplate>
                                <FooterTemplate>
                                    </table>
                                </FooterTemplate>
                            </asp:Repeater>
                        </div>
                        <div class="Clear">
                        </div>
                        <input type="hidden" id="hidPageMode" runat="server" value="" />
                        <input type="hidden" id="hidStatus" runat="server" value="" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </div>
            <div style="float: right">
                <asp:UpdatePanel runat="server" ID="updatepanel9" style="float: right">
                    <ContentTemplate>
                        <asp:Button ID="btnSave" runat="server" AccessKey="S" ToolTip="Click to save and continue"
                            class="NewButton" Text="Save & Continue[Alt+S]" value="Save & Continue [Alt+S]"
                            UseSubmitBehavior="false" Style="margin-right: 25px; margin-left: 3px;" />
                    </ContentTemplate>
                </asp:UpdatePanel>
                <button id="btnPrev" runat="server" class="NewButton" title="Click to go to previous" accesskey="Z"
                    style="font-weight: normal">
                    Go to Previous [Alt+Z]</button>
                <button id="btnSkip" runat="server" class="NewButton" title="Click to skip to next" accesskey="X"
                    style="font-weight: normal">
                    Skip to Next [Alt+X]</button>
            </div>
        </div>
    </div>
    </form>
</body>
</html>
