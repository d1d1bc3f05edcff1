<%@ Page Language="C#" MasterPageFile="~/JALVIRIOConsole.master" AutoEventWireup="false" Inherits="Admin_FCFile" Title="" %>

<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" Runat="Server">
        <script type="text/javascript">
            function PopulateFileName() {
                docName = document.getElementById("ctl00_cphMain_UploadFile").value;
                foundLast = false;
                inStr = 0;
                while (foundLast == false) {
                    if (docName.indexOf("\\", 0) == -1) {
                        foundLast = true;
                    }
                    else {
                        inStr = docName.indexOf("\\", 0);
                        docName = docName.slice(inStr + 1, docName.length);
                    }
                }

                document.getElementById("ctl00_cphMain_FileName").value = docName;
                document.getElementById("ctl00_cphMain_Description").value = docName;
            }
    </script>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" Runat="Server">
    <asp:ScriptManager ID="smMain" runat="server" />
    <asp:CustomValidator ID="valUser" runat="server" 
        ErrorMessage="There has been an unexpected error with the Valrabex Management Console.">*</asp:CustomValidator>
    <asp:Label ID="lblInfo" runat="server" ForeColor="Blue" Text=""></asp:Label>
    <asp:Panel ID="pnlList" runat="server" Visible="true">
        <h1>File Collaboration Files: </h1>
        Filter (File Name): <asp:TextBox ID="FilterList" Runat="server" Width="400px"></asp:TextBox> <asp:Button ID="btnFilterList" Runat="server" CssClass="details_button" Text="Filter" />
        <p align="left" style="font-size: x-small">% for Wildcard</p>
        <asp:GridView ID="grdList" Runat="server" 
        AllowPaging="True" AllowSorting="True" 
        AutoGenerateSelectButton="True" AutoGenerateColumns="False" 
            CssClass="grid" ShowFooter="True" OnRowDataBound="grdList_RowDataBound">
		        <Columns>
                    <asp:BoundField DataField="FCID" HeaderText="File ID" 
                        SortExpression="FCID">
                    <ItemStyle CssClass="Hide"></ItemStyle>

<HeaderStyle CssClass="Hide"></HeaderStyle>
                    </asp:BoundField>
                    <asp:BoundField DataField="FileName" HeaderText="File Name" 
                        SortExpression="FileName" />
                    <asp:BoundField DataField="Description" HeaderText="Description" />
		        </Columns>
            <PagerSettings FirstPageImageUrl="~/images/arrow_left.png" 
                LastPageImageUrl="~/images/arrow_right.png" Mode="NextPreviousFirstLast" 
                NextPageImageUrl="~/images/arrow-right.png" 
                PreviousPageImageUrl="~/images/arrow-left.png" />
        </asp:GridView>
        Files per page:
        <asp:DropDownList ID="ddlPageSize" Runat="server" AutoPostBack="True">
            <asp:ListItem Value="10">10</asp:ListItem>
            <asp:ListItem Value="25">25</asp:ListItem>
            <asp:ListItem Value="50">50</asp:ListItem>
        </asp:DropDownList>
        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Files: <asp:Label ID="lblCount" Runat="server" ForeColor="Blue" Text=""></asp:Label>
        <asp:Button ID="btnNew" Runat="server" CssClass="details_button" Text="New" />
    </asp:Panel>
    <asp:Panel ID="pnlDetail" runat="server" visible="false">
        <h1>Edit File Collaboration File Information: </h1>
        <asp:Panel ID="pnlDelete" Visible="false" ForeColor="Blue" runat="server">
            <asp:Label ID="lblDelete" Runat="server"></asp:Label>
            <br />
            <br />
            <asp:Button ID="btnRemoveFile" Runat="server" CssClass="details_button" Text="Remove" />
            <asp:Button ID="btnKeepFile" Runat="server" CssClass="details_button" Text="Keep" />
            <asp:Button ID="btnCancelDelete" Runat="server" CssClass="details_button" Text="Cancel" />
            <br />
            <br />
        </asp:Panel>
        <asp:Panel ID="pnlUndelete" Visible="false" ForeColor="Blue" runat="server">
            A record already exists with this File Name. Would you like to Restore that record or Recreate a fresh File?
            <br />
            <br />
            <asp:Button ID="btnRestore" Runat="server" CssClass="details_button" Text="Restore" />
            <asp:Button ID="btnRecreate" Runat="server" CssClass="details_button" Text="Recreate" />
            <asp:Button ID="btnDontGoToRecord" Runat="server" CssClass="details_button" Text="Cancel" />
            <br />
            <br />
        </asp:Panel>
        <table class="details">
            <asp:Panel ID="pnlFCID" runat="server" visible="false">
                <tr>
                    <td>
                        File ID:
                    </td>
                    <td>
                        <asp:TextBox ID="FCID" Runat="server" Enabled="False"></asp:TextBox>
                    </td>
                </tr>
            </asp:Panel>
                <tr>
                    <td>
                        Data Type:
                    </td>
                    <td>
                        <asp:DropDownList ID="ddlDataType" Runat="server" AutoPostBack="True">
                        </asp:DropDownList>
                    </td>
                </tr>
                <tr>
                    <td>
                        Upload File:
                    </td>
                    <td>
                        <asp:FileUpload ID="UploadFile" Runat="server" onChange="PopulateFileName()" />
                    </td>
                </tr>
                <tr>
                    <td>
                        File Name:
                    </td>
                    <td>
                        <asp:TextBox ID="FileName" Runat="server" Width="250px" Enabled="False" BackColor="#CCCCCC" /><asp:TextBox ID="FilePath" Runat="server" Width="250px" />
                    </td>
                </tr>
                <tr>
                    <td>
                        Description:
                    </td>
                    <td>
                        <asp:TextBox ID="Description" Runat="server" Width="250px"></asp:TextBox>
                    </td>
                </tr>
            <asp:Panel ID="pnlLatestFileDate" visible="false" runat="server">
                <tr>
                    <td>
                        Latest File Date:
                    </td>
                    <td>
                        <asp:TextBox ID="LatestFileDate" Runat="server"></asp:TextBox>
                    </td>
                </tr>
            </asp:Panel>
                <tr>
                    <td>
                        File Type:
                    </td>
                    <td>
                        <asp:DropDownList ID="ddlFTID" Runat="server" AutoPostBack="False">
                        </asp:DropDownList>
                    </td>
                </tr>
                <tr>
                    <td>
                        Default File:
                    </td>
                    <td>
                        <asp:TextBox ID="DefaultFile" Runat="server" Width="250px"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td>
                        Deleted Date:
                    </td>
                    <td>
                        <asp:TextBox ID="DeletedDate" Runat="server"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td colspan = "2">
                        Groups (Filter): <asp:TextBox ID="FilterGroup" Runat="server" Width="400px"></asp:TextBox> <asp:Button ID="btnFilterGroup" Runat="server" CssClass="details_button" Text="Filter" />
                        <p align="left" style="font-size: x-small">% for Wildcard</p>
                    </td>
                </tr>
                <tr>
                    <td colspan = "2">
                        <asp:CheckBoxList ID="chkGroup" Runat="server">
                        </asp:CheckBoxList>
                    </td>
                </tr>
        </table>
        <div class="details_actions clear">
            <asp:Button ID="btnSave" Runat="server" CssClass="details_button" Text="Save" />
            <asp:Button ID="btnHistory" Runat="server" CssClass="details_button" Text="History" />
            <asp:Button ID="btnDelete" Runat="server" CssClass="details_button" Text="Archive" />
            <asp:Button ID="btnCancel" Runat="server" CssClass="details_button" Text="Cancel" />
        </div>
        <asp:GridView ID="grdHistory" Runat="server" CssClass="grid" 
            AutoGenerateColumns="False" visible="False">
            <Columns>
                <asp:BoundField DataField="DisplayName" HeaderText="User Name" 
                    SortExpression="DisplayName" />
                <asp:BoundField DataField="DistributionDate" HeaderText="Action Date" 
                    SortExpression="DistributionDate" />
                <asp:BoundField DataField="DistributionType" HeaderText="Action" />
                <asp:BoundField DataField="DistributionValue" HeaderText="Comments" />
            </Columns>
        </asp:GridView>
    </asp:Panel>
</asp:Content>
