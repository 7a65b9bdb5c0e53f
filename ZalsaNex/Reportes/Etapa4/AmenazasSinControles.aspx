<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AmenazasSinControles.aspx.vb" Inherits="ZalsaNex.AmenazasSinControles" MasterPageFile="~/Reportes.Master" %>
<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ID="cAmenazasSinControles" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvAmenazasSinControles" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.AmenazasSinControles"></telerik:ReportViewer>
</asp:Content>
