<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteResumenReqPoIncAndArea.aspx.vb" Inherits="ZalsaNex.ReporteResumenReqPoIncAndArea" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cReporteResumenReqPoIncAndArea" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteResumenReqPoIncAndArea" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteResumenReqPoIncAndArea"></telerik:ReportViewer>
</asp:Content>
