<%@ Page Language="VB" AutoEventWireup="false" CodeFile="finish-job-run.aspx.vb" Inherits="finish_job_run" %>
