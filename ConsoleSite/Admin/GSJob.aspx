<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/JALVIRIOConsole.master" CodeFile="GSJob.aspx.vb" Inherits="Admin_GSJob" %>
<%@ Register Src="~/UserControls/command-line-builder.ascx" TagPrefix="uc" TagName="builder" %>
<%@ Register Src="~/UserControls/tix-parser.ascx" TagPrefix="uc" TagName="tix" %>

<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" runat="server">
    <style type="text/css">
        .style1
        {
            width: 932px;
        }
        .style2
        {
            width: 578px;
        }
        .gridview-header {
            font-weight: bold;
            font-size: 15px;
            padding-bottom: 3px;
            color:  #666666;
            padding-left: 0px;
            text-align: left;
        }
        .page_header {
            width: 100%;
            height: 30px;
            padding-top: 0px;
            padding-bottom: 5px; 
        }
        .page_h {
            color: #4D8C0A;
            font-family: Arial,Verdana,sans,"sans serif";
            font-size: 20px;
            font-weight: bold;
            margin-bottom: 10px;
        }
        .filter {
            font-size:14px;
            margin-left: auto;
            margin-right: auto;
        }
        .filter_button {
            display: inline-block;
            margin: 10px 0px 0px 10px;
            border: 1px solid #AAA;
            background: none repeat scroll 0% 0% #EDEDED;
            color: #4D8C0A;
            font-weight: bold;
            padding: 3px;
        }
        .jobDelete_Title {
            color: blue;
        }
        .duplicateJob_button {
            width: 150px;
            display: inline-block;
            margin-left: auto;
            margin-right: auto;
            border: 1px solid #AAA;
            background: none repeat scroll 0% 0% #EDEDED;
            color: #4D8C0A;
            font-weight: bold;
            padding: 3px;
        }
        .tableJobDuplicate {
            width: 100%;
        }
    </style>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="Server">
    <asp:CustomValidator ID="valUser" runat="server" ErrorMessage="There has been an unexpected error with the GalraTro Console.">*</asp:CustomValidator>
    <asp:Label ID="lblInfo" runat="server" Text="" ForeColor="Blue"></asp:Label>
    <div align="center">
        <asp:Label ID="lblCommandError" runat="server" Text="" ForeColor="Red" Font-Size="Larger"></asp:Label>
    </div>
    <asp:Panel ID="pnlUndelete" runat="server" Visible="false">
         <table class="tableJobDuplicate">
             <tr>
                 <td colspan="2">         
                      <asp:Label ID="lblDeleteJob" runat="server" Text="" CssClass="jobDelete_Title"></asp:Label>   <br />
                 </td>
            </tr>
             <tr>
                 <td>
                     <asp:Label ID="Label1" runat="server" Text="Restore the deleted job from the database"></asp:Label>
                 </td>
                 <td width="160px">
                     <asp:Button ID="btnRestore" runat="server" CssClass="duplicateJob_button" Text="Restore"></asp:Button>
                 </td>
             </tr>
             <tr>
                 <td>
                     <asp:Label ID="Label2" runat="server" Text="Use imported job settings to override the previously deleted"></asp:Label>
                 </td>
                 <td width="160px">
                     <asp:Button ID="btnRecreate" runat="server" CssClass="duplicateJob_button" Text="Recreate"></asp:Button>
                 </td>
             </tr>
             <tr>
                 <td>
                     <asp:Label ID="Label3" runat="server" Text="Do not do anything, go back to job list"></asp:Label>
                 </td>
                 <td width="160px">
                     <asp:Button ID="btnDontGoToRecord" runat="server" CssClass="duplicateJob_button" Text="Cancel"></asp:Button>
                 </td>
              </tr>
            
         </table>
    </asp:Panel>
<%-- Standard Job List --%>
    <asp:Panel ID="pnlList" runat="server" Visible="true">
        <asp:GridView ID="grdList" runat="server" 
                AllowPaging="True" AllowSorting="True" 
                AutoGenerateSelectButton="True" AutoGenerateColumns="False" 
                CssClass="grid" HeaderStyle-CssClass="gridview-header" 
                ShowFooter="true" OnRowDataBound="grdList_RowDataBound">
                <Columns>
                    <asp:BoundField DataField="JID" HeaderText="Job ID" SortExpression="JID" ItemStyle-CssClass="Hide" HeaderStyle-CssClass="Hide" />
                    <asp:BoundField DataField="JobName" HeaderText="Job Name" SortExpression="JobName" />
                    <asp:BoundField DataField="Description" HeaderText="Description" 
                        SortExpression="Description" />
                </Columns>
                <PagerSettings FirstPageImageUrl="~/images/arrow_left.png" 
                    LastPageImageUrl="~/images/arrow_right.png" 
                    Mode="NextPreviousFirstLast" NextPageImageUrl="~/images/arrow-right.png" 
                    PreviousPageImageUrl="~/images/arrow-left.png" />
           </asp:GridView>
        Jobs per page:
        <asp:DropDownList ID="ddlPageSize" runat="server" AutoPostBack="True">
            <asp:ListItem Text="10" Value="10"></asp:ListItem>
            <asp:ListItem Text="25" Value="25"></asp:ListItem>
            <asp:ListItem Text="50" Value="50"></asp:ListItem>
        </asp:DropDownList>
        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Jobs: <asp:Label ID="lblCount" runat="server" Text="" ForeColor="Blue"></asp:Label>
        <asp:Button ID="btnNew" runat="server" CssClass="details_button" Text="New" />
        <br />
        Filter (Job Name): <asp:TextBox ID="FilterList" runat="server" Width="400px"></asp:TextBox> <asp:Button ID="btnFilterList" runat="server" CssClass="details_button" Text="Filter" />
        <p align="left" style="font-size: x-small">% for Wildcard</p>
   </asp:Panel>
<%-- GalraTro Command --%>
   <asp:Panel ID="pnlGSCommand" runat="server" Visible="false" AutoPostBack="true">
        <uc:builder ID="builder1" runat="server" />
        <div style="margin-left:20%; margin-right:auto; padding-top: 20px;">
            <asp:Button ID="btnSave" runat="server" Text="Save Command" width="150px" Height="40px" BorderStyle="Groove" BackColor="LightGray"/>
            <asp:Button ID="btnDeleteJob" runat="server" Text="Delete Job" width="150px" Height="40px" BorderStyle="Groove" BackColor="LightGray"/>
            <asp:Button ID="btnCancelCommand" runat="server" Text="Cancel" width="150px" Height="40px" BorderStyle="Groove" BackColor="LightGray"/>
        </div>
    </asp:Panel>

    <asp:Panel ID="pnlNewJob" runat="server" Visible="false" AutoPostBack="true">
        <h1>Create a New GalraTro Job</h1><br /><br />
        <hr />
        <h1>Job Builder</h1>
        <p>Build a GalraTro Job using a web based version of our GalraTro interface</p>
        <asp:LinkButton ID="btnGSCommand" runat="server">Create using Job Builder</asp:LinkButton><br /><br />
        <hr />
        <h1>Job Templates</h1>
        <p>Build a GalraTro Job using a our predefined templates containing all of the relevant options</p><br /><br />
        <asp:LinkButton ID="btnTemplateLocal" runat="server">Local File System <-> Local File System</asp:LinkButton><br />
        <p>Syncronizing between two folders on a Windows User's Desktop, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />
        <asp:LinkButton ID="btnTemplateSMB" runat="server">Local File System <-> Network Share</asp:LinkButton><br />
        <p>Syncronizing between a folder on a Windows User's Desktop and a network share, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />
        <asp:LinkButton ID="btnTemplateWebDAV" runat="server">Local File System <-> WebDAV Server</asp:LinkButton><br />
        <p>Syncronizing between a folder on a Windows User's Desktop and a WebDAV Server, excluding .PST and .OST files. Syncronization will be performed in Real Time on File Change.</p><br />
        <hr />
        <h1>TIX Importer</h1>
        <p>Build a GalraTro Job using a web based version of our GalraTro interface</p>
        <asp:LinkButton ID="btnFileParser" runat="server">Import from TIX File</asp:LinkButton><br /><br />
    </asp:Panel>

    <asp:Panel ID="pnlFileParser" runat="server" Visible="false" AutoPostBack="true">
        <uc:tix ID="tix" runat="server" />
        <div style="margin-left:35%; margin-right:auto; padding-top: 20px;">
            <asp:Button ID="btnParseComplete" runat="server" Text="Finish Import" width="110px" Height="40px" BorderStyle="Groove" BackColor="LightGray"/>
            <asp:Button ID="btnCancelFileParser" runat="server" Text="Cancel" width="110px" Height="40px" BorderStyle="Groove" BackColor="LightGray"/>
        </div>
    </asp:Panel>
</asp:Content>
