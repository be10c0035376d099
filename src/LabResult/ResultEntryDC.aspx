<%@ Page Language="VB" AutoEventWireup="false" CodeFile="ResultEntryDC.aspx.vb" Inherits="LabResult_ResultEntryDC" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <title>Result Entry DC</title>

    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />

    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />

    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />

    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" type="text/css" />

    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />

    <style type="text/css">
       
    </style>

    <script src="../node_modules/jquery/dist/jquery.min.js" type="text/javascript"></script>

    <script src="ResultEntryDC.js" type="text/javascript"></script>

</head>
<body>
    <form id="form1" runat="server">
      <asp:scriptmanager id="ScriptManager1" runat="server">
        </asp:scriptmanager>
            <asp:updateprogress id="divLoadMessage" runat="server">
            <progresstemplate>
                <div class="divLoadStatus">
                    Processing.. Please Wait...</div>
            </progresstemplate>
            </asp:updateprogress>
    <asp:updatepanel id="updMessage" runat="server">

        <contenttemplate>
            <div class="divMainBodyContainerDC">
              
                    <div class="divMainBodyContainerDC1">
                        <table>
                        <tr>
                            <td style="width:30%;"> 
                               <div id="DivPatNo" runat="server" class="bedshift_popup_txt2">
                                </div>
                            </td>
                            <td style="width:35%;">
                               <div id="DivpatientName" runat="server" class="bedshift_popup_txt2">
                                </div>
                            </td>
                              <td style="width:35%;"> 
                                        <div class="bedshift_popup_txt1">
                                    Gender/Age</div>
                                <div id="DivPtAge" style=" " runat="server" class="bedshift_popup_txt2">
                                </div>
                                       <div class="Legend  Vip" id="divvip" runat="server" style="display:none;">VIP</div>
                                <div class="Legend  Vvip" id="divvvip" runat="server" style="display:none;">VVIP</div>
                            </td>
                            <td style="width:20%;">
                                <div id="DivBillNo" runat="server" class="bedshift_popup_txt2">
                                </div>
                           
                            </td>
                          <td > 

                                   <div id="DivSample" runat="server">
                                <div class="bedshift_popup_txt1">
                                    Sample#</div>
                                <div id="DivSampleNo" runat="server" class="bedshift_popup_txt2">
                                </div>
                                     </div>

                            
                            </td>
                            <td>

                                 <div class="bedshift_popup_txt1">
                                    Doctor</div>
                                <div id="DivDocName" runat="server" class="bedshift_popup_txt2">
                                </div>

                                <div id="DivpatType" runat="server" style="margin-right:2px;">
                              </div>
                            </td>
                        </tr>
                        <tr>

                            <td>
                                <div id="DivElapse" runat="server">
                                    <div class="bedshift_popup_txt1">
                                        Elapsed Time</div>
                                    <div id="DivSampleTime" runat="server" class="bedshift_popup_txt2">
                                    </div>
                                </div>
                            </td>
                       
                         <td > 
                                 <div id="DivworkList" runat="server">
                               <div class="bedshift_popup_txt1">
                                    WorkList #</div>
                                <div id="divWorkListNo" runat="server" class="bedshift_popup_txt2">
                                </div>
                                     </div>

                                   <h1 class="divPatientDtl" style="display:none;">
                        <label id="lblProcName" runat="server">
                        </label>
                        
                    </h1>
                <input type="hidden" id="hdnMode" runat="server" />
                <input type="hidden" id="hidbmccnt" runat="server" />
                 <input type="hidden" id="hidpdcode" runat="server" />
                <input type="hidden" id="hidpdsubcode" runat="server" />
                <input type="hidden" id="hidSrslno" runat="server" />
                 <input type="hidden" id="hidbmcslno" runat="server" />
                <table>
                    <tr>
                        <th>Neutro</th>
                        <th>Lymph</th>
                        <th>Eosin</th>
                        <th>Mono</th>
                        <th>Baso</th>
                        <th>Blast</th>
                        <th>P.Myelo</th>
                        <th>Myelo</th>
                        <th>M.Myelo</th>
                        <th>Stab</th>
                    </tr>
                    <tr>
                        <td style="width: 10%;">
                            <input type="text" id="txtNeutro" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                            <input type="text" id="txtlymph" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                            <input type="text" id="txteosin" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                           <input type="text" id="txtmono" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                            <input type="text" id="txtbaso" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                            <input type="text" id="txtblast" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                        <td align="left" style="width: 10%;">
                            <input type="text" id="txtpmyelo" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                         <td align="left" style="width: 10%;">
                           <input type="text" id="txtmyelo" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                         <td align="left" style="width: 10%;">
                            <input type="text" id="txtmmyelo" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                         <td align="left" style="width: 10%;">
                            <input type="text" id="txtstab" runat="server" maxlength="8" style="width: 90%;" />
                        </td>
                    </tr>
                    <tr>
                        <td style="vertical-align: middle" colspan="10">
                            <br />
                            <label style="font-weight: bold;margin-left: -78%;">
                                Remarks
                            </label>
                            <textarea id="txtremarks" runat="server" style="resize:none;width:100%;" maxlength="40"></textarea>
                          
                        </td>
                    </tr>
                    <tr>
                        <td colspan="2" style="vertical-align: middle">
                            <br />
                            <label style="font-weight: bold;">
                                Lab Technologist
                            </label>
                        </td>
                        <td style="vertical-align: middle">
                            <br />
                            <input type="text" id="txtlabtech" runat="server" class="Mandatory" style="width: 50%;" />
                                <input type="hidden" id="hidlabtechcode" runat="server" />
                        </td>
                       
                    </tr>
                    <tr>
                        <td colspan="2" style="vertical-align: middle">
                            <br/>
                            <input type="checkbox" id="chkhideresult" runat="server" />&nbsp;<label style="font-weight: bold;" for="chkhideresult">Hide
                                    Result</label>
                                <input type="checkbox" id="chkprovisionalresult" runat="server" />&nbsp;<label for="chkprovisionalresult" style="font-weight: bold;" id="lblprovisional" runat="server">Provisional
                                    Result</label>
                        </td>
                        <td  style="vertical-align: middle" >
                            <br />
                            <label style="font-weight: bold;">
                                <input type="button" id="btnViewpreResult" runat="server" style="width:100px; height: 30px;" value="View Previous" title="Click Here To View previous entered result in  same bill"
                                    class="NewButton " />
                            </td>
                            <td>
                                 <input type="button" id="btnSave" runat="server" accesskey="S" style="display: block;width:100px; height: 30px;" value="Save [Alt+S]" title="Click Here To Save"
                                    class="NewButton   eventSave" />
                            </td>
                            <td>
                      <input type="button" id="btnPrint" runat="server" accesskey="P" style="width:100px; height: 30px;" value="Print[Alt+P]" title="Click Here To Print Result"
                                    class="NewButton  eventPreview" disabled="disabled" />
                            </td>
                            <td>
                                      <input type="button" id="btnclose" runat="server" accesskey="O" style="width:100px; height: 30px;" value="Close [Alt+0]" title="Click Here To Close Window"
                                    class="NewButton  eventNew" />
                                
                            <input id="btnTempSave" runat="server" type="submit" style="height: 30px; width: 100px;display :none "/>
                            </td>
                        </tr>
                    </table>
                 
                </div>
                    </div>
        </contenttemplate>
            <triggers>
                <asp:asyncpostbacktrigger controlid="btnTempSave" eventname="ServerClick" />
            </triggers>
        </asp:updatepanel>
    </form>
</body>
</html>
