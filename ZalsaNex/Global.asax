<%@ Application Codebehind="Global.asax.vb" Inherits="ZalsaNex.Global_asax" Language="VB" %>
