<%@ Page Language="C#" MasterPageFile="~/DefaultNew.master" AutoEventWireup="false" Inherits="DefaultNew" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="server">

<div class="col-lg-6">
    <div class="well bs-component">
        <form class="form-horizontal" id="frm-login" method="post">
            <div id="loader" style="margin:auto; width:45px;display:none;" >
                <svg class="spinner" width="45px" height="45px" viewBox="0 0 66 66" xmlns="http://www.w3.org/2000/svg"><circle class="circle" fill="none" stroke-width="4" stroke-linecap="round" cx="33" cy="33" r="30"></circle></svg>
            </div>
            <div class="row message_container">
                <asp:ValidationSummary ID="valSummary" runat="server" />
                <asp:Label ID="lblInfo" runat="server" Text="" ForeColor="Blue"></asp:Label>
                <div class="alert alert-dismissable alert-warning hidden">
                     
                </div>
            </div>
            <fieldset >
                <legend>Login</legend>
                <div class="col-lg-12">
                    <div class="form-group has-info ">
                        <asp:TextBox ID="Email" runat="server" placeholder="Email" class="form-control floating-label form-control-material-deep-purple"></asp:TextBox>
                        <asp:CustomValidator ID="valLogin" runat="server" ErrorMessage="There has been an unexpected error with the Valrabex Management Console.">*</asp:CustomValidator>
                    </div>
                    <div class="form-group has-info ">
                         <asp:TextBox ID="Password" runat="server" placeholder="Password" class="form-control floating-label form-control-material-deep-purple" TextMode="Password"></asp:TextBox>
                    </div>

                    <div class="form-group has-info">
                        <div class="col-lg-10 col-lg-offset-2">
                            <asp:Button ID="btnLogin" runat="server" CssClass="btn btn-info pull-right" Text="Log In" />
                            <asp:Button ID="btnSendLicData" runat="server" CssClass="btn btn-info pull-left" Text="License File Creation" Visible="false" />
                            <asp:Button ID="btnCreateLicFile" runat="server" CssClass="btn btn-info" Text="Login w/ License File Update" Visible="false" />
                        </div>
                    </div>
                </div>
            </fieldset>
        </form>
        <asp:Label ID="lblHostedHeader" runat="server" Text="Client Installed Version:"></asp:Label>
    </div>
</div>
</asp:Content>
