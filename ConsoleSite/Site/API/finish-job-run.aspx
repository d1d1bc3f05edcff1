<%@ Page Language="C#" AutoEventWireup="false" Inherits="finish_job_run" %>
