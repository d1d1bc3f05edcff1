<%@ Page Language="VB" AutoEventWireup="false" CodeFile="RFFile.aspx.vb" Inherits="Admin_RFFile" MasterPageFile="~/JALVIRIOConsole.master" title="" StylesheetTheme="Console"%>

<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" runat="Server">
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
<asp:Content ID="cphMain" runat="server" ContentPlaceHolderID="cphMain">
    <asp:CustomValidator runat="server" ID="valUser" ErrorMessage="There has been an unexpected error with the Valrabex Management Console.">*</asp:CustomValidator>
    <asp:Label runat="server" ID="lblInfo" Text="" ForeColor="Blue"></asp:Label>
    <asp:Panel runat="server" ID="pnlList" Visible="true">
        <asp:GridView runat="server" ID="grdList" AllowPaging="true" AllowSorting="true" AutoGenerateSelectButton="true" AutoGenerateColumns="false" CssClass="grid" ShowFooter="true" OnRowDataBound="grdList_RowDataBound">
            <Columns>
                <asp:BoundField DataField="FID" HeaderText="File ID" SortExpression="FID">
                    <ItemStyle cssclass="Hide" />
                    <HeaderStyle cssclass="Hide" />
                </asp:BoundField>
                <asp:BoundField DataField="FileName" HeaderText="File Name" SortExpression="FileName"></asp:BoundField>
                <asp:BoundField DataField="Description" HeaderText="Description"></asp:BoundField>
            </Columns>
            <PagerSettings FirstPageImageUrl="~/images/arrow_left.png" LastPageImageUrl="~/images/arrow_right.png" Mode="NextPreviousFirstLast" NextPageImageUrl="~/images/arrow-right.png" PreviousPageImageUrl="~/images/arrow-left.png" />
        </asp:GridView>
        Files per page:
        <asp:DropDownList runat="server" ID="ddlPageSize" AutoPostBack="true">
            <asp:ListItem Text="10" Value="10"></asp:ListItem>
            <asp:ListItem Text="25" Value="25"></asp:ListItem>
            <asp:ListItem Text="50" Value="50"></asp:ListItem>
        </asp:DropDownList>
        &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Active Files: <asp:Label runat="server" ID="lblCount" Text="" ForeColor="Blue"></asp:Label>
        <asp:Button runat="server" ID="btnNew" CssClass="details_button" Text="New" />
        <br />
        Filter (File Name): <asp:TextBox runat="Server" ID="FilterList" Width="400px"></asp:TextBox> <asp:Button runat="Server" ID="btnFilterList" CssClass="details_button" Text="Filter" />
        <p align="left" style="font-size: x-small">% for Wildcard</p>
    </asp:Panel>
    <asp:Panel runat="server" ID="pnlDetail" visible="false">
        <h1>Edit RoboForm File Information: </h1>
        <asp:Panel runat="server" ID="pnlPassword" Visible="false" ForeColor="Blue">
            The Master Password on this File, does not match the Server Master Password.
            <br /><br />
            Enter this File&#39;s Master Password:
            <br /><br />
            <asp:TextBox runat="server" ID="passwordField" Width="200px" TextMode="Password"></asp:TextBox>
            <asp:Button runat="server" ID="btnConfirmPass" CssClass="details_button" Text="Confirm" />
            <asp:Button runat="server" ID="btnCancelPass" CssClass="details_button" Text="Cancel" />
            <br /><br />
        </asp:Panel>
        <asp:Panel runat="server" ID="pnlDelete" Visible="false" ForeColor="Blue">
            <asp:Label runat="server" ID="lblDelete"></asp:Label>
            <br />
            <br />
            <asp:Button runat="server" ID="btnRemoveFile" CssClass="details_button" Text="Remove" />
            <asp:Button runat="server" ID="btnKeepFile" CssClass="details_button" Text="Keep" />
            <asp:Button runat="server" ID="btnCancelDelete" CssClass="details_button" Text="Cancel" />
            <br />
            <br />
        </asp:Panel>
        <asp:Panel runat="server" ID="pnlUndelete" Visible="false" ForeColor="Blue">
            A record already exists with this File Name. Would you like to Restore that record or Recreate a fresh File?
            <br />
            <br />
            <asp:Button runat="server" ID="btnRestore" CssClass="details_button" Text="Restore" />
            <asp:Button runat="server" ID="btnRecreate" CssClass="details_button" Text="Recreate" />
            <asp:Button runat="server" ID="btnDontGoToRecord" CssClass="details_button" Text="Cancel" />
            <br />
            <br />
        </asp:Panel>
        <table class="details">
            <asp:Panel runat="server" ID="pnlFID" visible="false">
                <tr>
                    <td>
                        File ID:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="FID" Enabled="false"></asp:TextBox>
                    </td>
                </tr>
            </asp:Panel>
                <tr>
                    <td>
                        Sub-Folder:
                    </td>
                    <td>
                        <asp:Panel runat="server" ID="pnlFilePath" Visible="false">
                            <asp:DropDownList runat="server" ID="ddlFilePath" AutoPostBack="true"></asp:DropDownList> <asp:Button runat="server" ID="btnEditFilePath" CssClass="details_button" Text="Edit" />
                        </asp:Panel>
                        <asp:TextBox runat="Server" ID="FilePath" Width="250px"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td>
                        Upload File:
                    </td>
                    <td>
                        <asp:FileUpload runat="server" ID="UploadFile" onChange="PopulateFileName()" />
                    </td>
                </tr>
                <tr>
                    <td>
                        File Name:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="FileName" Width="250px" Enabled="false" BackColor="#cccccc"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td>
                        Description:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="Description" Width="250px"></asp:TextBox>
                    </td>
                </tr>
            <asp:Panel runat="server" ID="pnlLatestFileDate" Visible="false">
                <tr>
                    <td>
                        Latest File Date:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="LatestFileDate"></asp:TextBox>
                    </td>
                </tr>
            </asp:Panel>
                <tr>
                    <td>
                        Issue Date:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="IssueDate"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td>
                        Revoke Date:
                    </td>
                    <td>
                        <asp:TextBox runat="Server" ID="RevokeDate"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td colspan = "2">
                        Groups (Filter): <asp:TextBox runat="Server" ID="FilterGroup" Width="400px"></asp:TextBox> <asp:Button runat="Server" ID="btnFilterGroup" CssClass="details_button" Text="Filter" />
                        <p align="left" style="font-size: x-small">% for Wildcard</p>
                    </td>
                </tr>
                <tr>
                    <td colspan = "2">
                        <asp:CheckBoxList runat="server" ID="chkGroup"></asp:CheckBoxList>
                    </td>
                </tr>
        </table>
        <div class="details_actions clear">
            <asp:Button runat="server" ID="btnSave" CssClass="details_button" Text="Save" />
            <asp:Button runat="server" ID="btnHistory" CssClass="details_button" Text="History" />
            <asp:Button runat="server" ID="btnDelete" CssClass="details_button" Text="Archive" />
            <asp:Button runat="server" ID="btnCancel" CssClass="details_button" Text="Cancel" />
        </div>
        <asp:GridView runat="server" ID="grdHistory" AutoGenerateColumns="true" CssClass="grid" Visible="false"></asp:GridView>
    </asp:Panel>
</asp:Content>
