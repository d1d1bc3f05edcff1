<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.rf_files" Title="RoboForm Files" %>
