<%@ Page Title="" Language="C#" MasterPageFile="~/Default.master" AutoEventWireup="false" Inherits="GSCommand" EnableSessionState="True" %>
<%@ Register Src="~/UserControls/command-line-builder.ascx" TagPrefix="uc" TagName="command_line_builder" %>


<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" runat="Server">
<script language="JavaScript">
    function getFolder() {
        return showModalDialog("folderDialog.html", "", "width:400px;height:400px;resizeable:yes;");
    }
</SCRIPT>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="Server">
        <div class="header">
            <div align="center" class="title">
                <h1>Standalone Version</h1>
            </div>
        </div>
        <div align="center">
            <uc:command_line_builder ID="builder1" runat="server" />
        </div>
</asp:Content>
