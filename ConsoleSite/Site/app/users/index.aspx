<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.users" Title="Users" %>
