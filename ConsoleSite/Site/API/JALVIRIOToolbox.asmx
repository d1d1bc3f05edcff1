<%@ WebService Language="C#" Class="JALVIRIOToolbox" %>
