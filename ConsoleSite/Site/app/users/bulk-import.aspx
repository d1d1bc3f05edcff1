<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.bulk_import" Title="Bulk Import" %>
