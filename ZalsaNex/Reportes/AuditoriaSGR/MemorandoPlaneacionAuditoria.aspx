<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MemorandoPlaneacionAuditoria.aspx.vb" Inherits="ZalsaNex.MemorandoPlaneacionAuditoria" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cMemorandoPlaneacionAuditoria" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvMemorandoPlaneacionAuditoria" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteMemorandoPlaneacion"></telerik:ReportViewer>
</asp:Content>
