<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CopiaBDControlRisk.aspx.vb" Inherits="ZalsaNex.CopiaBDControlRisk" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cCopiaBDControlRisk" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporte" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.CopiaBDControlRisk"></telerik:ReportViewer>
</asp:Content>
