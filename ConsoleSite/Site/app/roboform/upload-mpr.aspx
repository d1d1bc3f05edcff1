<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.upload_mpr" Title="Upload ENP" %>
