<%@ Page Language="C#" MasterPageFile="~/appMaster.Master" Inherits="Web.app.bulk_import_files" Title="Import RoboForm Files" %>
