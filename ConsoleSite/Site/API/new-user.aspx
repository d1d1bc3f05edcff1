<%@ Page Language="C#" AutoEventWireup="false" Inherits="API_api_new_user" %>
