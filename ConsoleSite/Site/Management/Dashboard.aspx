<%@ page language="C#" masterpagefile="~/JALVIRIOConsoleNew.master" autoeventwireup="false" inherits="Dashboard" %>

<asp:Content ID="Content2" ContentPlaceHolderID="cphMain" runat="Server">
    <asp:Label ID="lblExpirationDate2" runat="server" Visible="false"></asp:Label>
    <asp:Label ID="lblActiveCAL2" runat="server" Visible="false"></asp:Label>
    <div class="row widget-row">
        <div class="col-lg-12">
            <div class="panel panel-default panel-widget">
                <asp:Panel ID="pnlDashboardWarns" runat="server"  CssClass="alert alert-warning" AutoPostBack="False" Visible="False">
                    <b>Warnings:</b><br/><br/>
                    <ul>
                        <asp:Label runat="server" ID="lblErrUser" Text=""/>
                        <asp:Label runat="server" ID="lblErrGroup" Text=""/>
                    </ul>
                </asp:Panel>
                 <asp:CustomValidator ID="valAdmin" runat="server" 
                        ErrorMessage="There has been an unexpected error with the Valrabex Management Console.">*</asp:CustomValidator>
            </div>

            <asp:Panel ID="pnlDashboard" runat="server" CssClass="panel panel-info" 
                AutoPostBack="False" Visible="False">
                <div class="panel-heading">
                    <h3 class="panel-title">Dashboard<asp:Button ID="btnShowDashboard" runat="server" 
                            CssClass="btn btn-primary btn-xs pull-right nomargin" Text="Show" 
                            AutoPostBack="False" Visible="False"></asp:Button></h3>
                </div>
                <div class="panel-body">
                    <div class="row widget">
                        <div class="panel panel-default panel-widget">
                            <asp:Panel ID="pnlRemainingUsers" runat="server" CssClass="alert alert-error" 
                                AutoPostBack="False" Visible="False">
                                <b>Alert:</b><br/><br/>
                                <ul>
                                   <asp:Label runat="server" ID="lblRemainingUsersWarning" Text=""/>
                                </ul>
                            </asp:Panel>
                        </div>
                        <div class="col-lg-2">
                            <div class="panel panel-default panel-widget">
                                <div class='widget widget-normal'>
                                    <div class="widget-value"><asp:Label runat="server" ID="lblActiveUsers"/></div>
                                    <div class="widget-header">Active Users</div>
                                </div>
                            </div>
                        </div>
                        <div class="col-lg-2">
                            <div class="panel panel-default panel-widget">
                                <div class='widget widget-normal ' >
                                    <div class="widget-value"><asp:Label runat="server" ID="lblActiveGroups"/></div>
                                    <div class="widget-header">Active Groups</div>
                                </div>
                            </div>
                        </div>
                        <div class="col-lg-2">
                            <div class="panel panel-default panel-widget">
                                <div class='widget widget-danger ' >
                                    <div class="widget-value" ><asp:Label runat="server" ID="lblRemainingUsers"/></div>
                                    <div class="widget-header">Remaining Users</div>
                                </div>
                            </div>
                        </div>
                    </div>
                </div>
            </asp:Panel>

            <asp:Panel ID="pnlGalraTro" runat="server" AutoPostBack="False" Visible="False">
                <div class="panel panel-info">
                <div class="panel-heading">
                    <h3 class="panel-title">GalraTro jobs</h3>
                </div>
                <div class="panel-body">
                    <div class="row widget-row">
                        <div class="panel panel-default panel-widget">
                            <asp:Panel ID="pnlGs" runat="server" AutoPostBack="False" Visible="False" 
                                CssClass="alert">
                                <b>Warnings:</b><br/><br/>
                                <ul>
                                    <asp:Label runat="server" ID="lblErrMissedGSJob" Text=""/>
                                    <asp:Label runat="server" ID="lblErCountGSJob" Text=""/>
                                    <asp:Label runat="server" ID="lblErrGSJob" Text=""/>
                                    <asp:Label runat="server" ID="lblErrRecentGSJob" Text=""/>
                                    <asp:Label runat="server" ID="lblErrCurrentGSJob" Text=""/>
                                </ul>
                            </asp:Panel>
                        </div>

                        <div class="col-lg-2">
                            <div class='widget widget-normal widget-headless'>
                                <div class="widget-value"><asp:Label runat="server" ID="lblActiveGSJob"/></div>
                                <div class="widget-header">Active</div>
                            </div>
                        </div>
                        <div class="col-lg-2">
                            <div class='widget widget-normal widget-headless'>
                                <div class="widget-value"><asp:Label runat="server" ID="lblRecentGSJob"/></div>
                                <div class="widget-header">Recently runs</div>
                            </div>
                        </div>
                        <div class="col-lg-2">
                            <div class='widget widget-success  widget-headless'>
                                <div class="widget-value"><asp:Label runat="server" ID="lblCurrentGSJob"/></div>
                                <div class="widget-header">Currently running</div>
                            </div>
                        </div>

                        <div class="col-lg-2 col-lg-offset-2">
                            <div class='widget widget-danger widget-headless'>
                                <div class="widget-value">13</div>
                                <div class="widget-header">Issues</div>
                            </div>
                        </div>
                        <div class="col-lg-2">
                            <div class='widget widget-danger widget-headless'>
                                <div class="widget-value">13</div>
                                <div class="widget-header">Missed runs</div>
                            </div>
                        </div>
                    </div>

                    <div class="panel-sub-primary col-lg-6">
                        <div class="panel-heading">
                            <h3 class="panel-title">Last runs</h3>
                        </div>
                        <div class="panel-body">
                        <div id="chartLastResults"></div>
                        </div>
                    </div>

                    <div class="panel-sub-danger col-lg-6">
                        <div class="panel-heading">
                            <h3 class="panel-title">Most popular task</h3>
                        </div>
                        <div class="panel-body">
                            <div id="chartPopularInWeek"></div>
                        </div>
                    </div>

                    <div class="panel-sub-info col-lg-12">
                        <div class="panel-heading">
                            <h3 class="panel-title">Task run dynamics</h3>
                        </div>
                        <div class="panel-body">
                            <div id="chartTasksDynamic"></div>
                        </div>
                    </div>
                </div>
            </div>
            </asp:Panel>

        </div>
    </div>
</asp:Content>

<asp:Content ID="Content1" ContentPlaceHolderID="postLoadScripts" Runat="Server">
    <script type="text/javascript" src="../new_skin_content/resources/js/pages/dashboard.js"></script>
</asp:Content>
