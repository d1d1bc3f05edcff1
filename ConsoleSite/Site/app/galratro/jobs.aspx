<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.jobs" Title="GalraTro Jobs" %>
