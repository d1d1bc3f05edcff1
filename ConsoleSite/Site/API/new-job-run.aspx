<%@ Page Language="C#" AutoEventWireup="false" Inherits="new_job_run" %>
