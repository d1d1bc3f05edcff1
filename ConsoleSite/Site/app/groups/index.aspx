<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.groups" Title="Groups" %>
