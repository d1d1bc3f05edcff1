<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.reports" Title="Reports" %>
