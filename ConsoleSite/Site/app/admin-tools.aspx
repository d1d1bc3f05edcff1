<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.admin_tools" Title="Admin Tools" %>
