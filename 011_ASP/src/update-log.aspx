<%@ Page Language="VB" AutoEventWireup="false" CodeFile="update-log.aspx.vb" Inherits="API_update_log" %>
