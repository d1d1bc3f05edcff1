<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.export_data" Title="Export Data" %>
