<%@ Page Language="C#" AutoEventWireup="false" Inherits="API_update_log" %>
