<%@ Control Language="C#" Inherits="Web.documentation" %>
<asp:CustomValidator ID="valAdmin" runat="server" Display="None" />
<asp:Panel ID="pnlRFConsoleDoc" runat="server"><h2>RoboForm Console</h2></asp:Panel>
<asp:Panel ID="pnlRFDoc" runat="server"><p>The RoboForm console's guide: users, groups, RoboForm files and their distribution.</p></asp:Panel>
<asp:Panel ID="pnlRFLink" runat="server"><p>RoboForm clients are installed from the company's RoboForm installer.</p></asp:Panel>
<asp:Panel ID="pnlGSConsoleDoc" runat="server"><h2>GalraTro Console</h2></asp:Panel>
<asp:Panel ID="pnlGSDoc" runat="server"><p>The GalraTro console's guide: jobs, the command-line builder and TIX imports.</p></asp:Panel>
<asp:Panel ID="pnlGSLink" runat="server"><p>GalraTro clients are installed from the company's GalraTro installer.</p></asp:Panel>
<asp:LinkButton ID="btnReleaseNotes" runat="server" OnClick="btnReleaseNotes_Click" CausesValidation="false" /><br />
<asp:TextBox ID="txtReleaseNotes" runat="server" TextMode="MultiLine" Rows="20" Columns="100" ReadOnly="true" Visible="false" />
