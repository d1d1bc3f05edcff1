<%@ Page Language="VB" AutoEventWireup="false" CodeFile="new-user.aspx.vb" Inherits="API_api_new_user" %>
