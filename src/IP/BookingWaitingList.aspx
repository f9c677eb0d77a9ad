<%@ Page Language="VB" AutoEventWireup="false" Inherits="IP_BookingWaitingList" CodeFile="BookingWaitingList.aspx.vb" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <meta name="viewport" content="width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0" />
    <title>IP Booking Waiting List</title>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
     <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
     <style>
         .ui-autocomplete-input
         {
                 background: url(../Images/autoComplete.gif) no-repeat right center;
    
         }
         </style>
    <script type="text/javascript" src="../jqueryui/js/jquery.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-ui.js"></script>
   
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
        type="text/css" />
    
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-DT-pagination.js"></script>
  
   
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        // Date pickers on From and To, in the dd/MM/yyyy form the server reads; run on every load and postback.
        function dateload() {
            $(function () { $('#txtfrom, #txtto').datepicker({ dateFormat: 'dd/mm/yy' }); });
        }

        // Shows a message to the user under a title.
        function ShowError(title, message) {
            $('<div></div>').text(message).dialog({ title: title, modal: true, buttons: { OK: function () { $(this).dialog('close'); } } });
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <div>
    <asp:ScriptManager ID="ScriptManger1" runat="server">
        </asp:ScriptManager>
        <asp:UpdateProgress ID="UpdateProgess1" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus">
                    Processing.. Please Wait...</div>
            </ProgressTemplate>
        </asp:UpdateProgress>
        <asp:UpdatePanel ID="UpdatePanel1" runat="server" UpdateMode="Conditional">
            <ContentTemplate>
                <div style="Z-Index: 99; top: 180px; left: 569px;">
                    <table style="width: 98%; text-align: center; margin-top: 10px;" cellspacing="0">
                        <tr style="background-color: #D0D0D0">
                            <td>
                            <table style="width: 100%" bgcolor="#d0d0d0">
                            <tr>
                            <td > <input id="txtPatientID" type="text" name="txtPatientID" 
                                    style="width:94%;" autofocusvalue="" runat="server" 
                                    placeholder="Patient ID" /></td>
                                     <td><input id="txtPatientName" type="text" name="txtPatientName" 
                                    runat="server" value="" placeholder="3 characters are needed" 
                                    style="width:94%;" /></td>
                      <td>
                                                    <input id="txtfrom" type="text" runat="server" 
                                                         readonly="true" style="width: 94%;" />
                          
                             </td>
                               <td>
                         To
                         </td >
                           <td>
                                 <input id="txtto" type="text" runat="server" 
                                                         readonly="true" style="width: 94%;" />
                          
                             </td>
                                                  <td>
                                            
                                                     <asp:Button ID="BtnShow" runat="server" AccessKey="R" CssClass="NewButton" 
                                                            style="margin-top:0px;" ToolTip="Search Details" Width="90%" 
                                                             Text=" Search " />
                                </tr>
                            </table>
                             <div id="ddPatList1" title="" style="width: 99%; text-align: center; overflow: auto;
                    margin-top: 20px; margin-left:5px; vertical-align: middle;">
                    <table id="tblItemList" class="DataTableStyle" style="width: 99%;" cellspacing="0">
                    <asp:Repeater ID="rptIpRomBook" runat="server">
                                    <HeaderTemplate>
                                    </HeaderTemplate>
                                    <ItemTemplate>
                                    <tr>
                                        <td style="text-align:left;">
                                            <%# Container.DataItem("PT_NO")%> 
                                            <asp:HiddenField ID="hdPtNo" runat="server" 
                                                Value='<%# Container.DataItem("PT_NO")%>' />
                                            <asp:HiddenField ID="hdIpNo" runat="server" 
                                                Value='<%# Container.DataItem("IP_NO")%>' />
                                            <asp:HiddenField ID="hdIpSlNo" runat="server" 
                                                Value='<%# Container.DataItem("IP_SLNO")%>' />
                                            <asp:HiddenField ID="hdDoCode" runat="server" 
                                                Value='<%# Container.DataItem("DO_CODE")%>' />
                                            <asp:HiddenField ID="hdAdmDate" runat="server" 
                                                Value='<%# Container.DataItem("IPD_DATE")%>' />
                                              <asp:HiddenField ID="hdnRoomType" runat="server" 
                                                Value='<%# Container.DataItem("RTC_DESC")%>' />
                                              <asp:HiddenField ID="hdnRtcode" runat="server" 
                                                Value='<%# Container.DataItem("RT_CODE")%>' />
                                              <asp:HiddenField ID="hdnCount" runat="server" 
                                                Value='<%# Container.DataItem("Count1")%>' /><%--
                                            --%>
                                            
                                        </td>
                                        <td style="text-align:left;">
                                          <%# Container.DataItem("SAC_ALIAS")%>  <%# Container.DataItem("PTC_PTNAME")%>  
                                        </td>
                                        <td style="text-align:left;">
                                            <%# Container.DataItem("IPD_BOOKED")%>
                                        </td>
                                         <td style="text-align:left;">
                                            <%# Container.DataItem("IPD_BOOKEDFOR")%>
                                        </td>
                                        <td style="text-align:left;">
                                          Dr <%# Container.DataItem("DOC_NAME")%>
                                        </td>
                                        <td style="text-align:left;">                                          
                                          <%# Container.DataItem("RTC_DESC")%>
                                        
                                        </td>

                                         <td style="text-align:left;">       
                                           <%# IIf(Container.DataItem("IPC_OCCUPBY") = "P", "Patient", "Bystander")%>
                                         </td>
                                    
                                         <td style="text-align:left;">  
                                          <%# IIf(Container.DataItem("IPC_PRIORITY") = "H", "High", "Low")%>
                                         </td>

                                        <td style="text-align:left;" class="status">
                                         <select id="cmbBookingStatus" name="cmbBookingStatus" style="width:80%" runat="server">
                                        <option value="B">Booked</option>
                                        <option value="C">Cancelled</option>
                                        </select>
                                           
                                        </td>
                                    </tr>
                                </ItemTemplate>
                                    <FooterTemplate>
                                    </table>
                                </FooterTemplate>
                                </asp:Repeater>
                            </table>
                        
                    </div>

          
            <tr  style="background-color: #d0d0d0; height:25px">
                <td>
                <table width="100%">
                <tr>
                 <td style="width:10%">
                 &nbsp;
                 </td>
                 <td style="width:60%">
                 </td>
                <td>
                    <asp:Button ID="btSave" runat="server" AccessKey="s" class="NewButton" Text="Save [Alt+S]"
                        Style="height:30px;
                            width: 100px;" ToolTip="Save  [Alt+S]" type="button" />
                                  </td>
                                  <td>
                                       <asp:Button ID="btnClose" runat="server" AccessKey="O" class="NewButton" Text="Close [Alt+O]"
                            ToolTip="Close" type="button" Style="font-weight: bold;height:30px; width: 100px;" />
                        <input id="btnadvsav" type="button" value="button" style="display: none;" runat="server" />
                                  </td>
                              </tr>
                          </table>
                       


                       
                   
                        </div>

          

            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    </form>
</body>
</html>
