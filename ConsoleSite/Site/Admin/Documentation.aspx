<%@ Page Title="" Language="C#" MasterPageFile="~/JALVIRIOConsole.master" AutoEventWireup="false" EnableSessionState="True"
	Inherits="Admin_Documentation" %>

<%@ Register src="~/Documentation.ascx" tagname="doco" tagprefix="uc1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="cphHead" Runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" Runat="Server">
    <uc1:doco ID="Doc" runat="server" />
</asp:Content>
