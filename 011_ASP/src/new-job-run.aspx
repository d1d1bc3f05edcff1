<%@ Page Language="VB" AutoEventWireup="false" CodeFile="new-job-run.aspx.vb" Inherits="new_job_run" %>
