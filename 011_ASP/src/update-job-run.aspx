<%@ Page Language="VB" AutoEventWireup="false" CodeFile="update-job-run.aspx.vb" Inherits="API_update_job" %>
