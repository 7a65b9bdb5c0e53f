<%@ Assembly Name="Com.Alvozo.Reportes, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null"  %>
<%@ Assembly Name="Telerik.ReportViewer.WebForms, Version=9.3.11.719, Culture=neutral, PublicKeyToken=a9d7983dfcc261be" %>
<%@ Page Language="vb" AutoEventWireup="false"   MasterPageFile="~/Reportes.Master" ValidateRequest="false" CodeBehind="ReporteProteccionExistentePorAreaOrganizacionalYAmenaza.aspx.vb" Inherits="ZalsaNex.ReporteProteccionExistentePorAreaOrganizacionalYAmenaza" EnableEventValidation="false"  %>
<%@ Register assembly="Telerik.ReportViewer.WebForms, Version=9.3.11.719, Culture=neutral, PublicKeyToken=a9d7983dfcc261be" namespace="Telerik.ReportViewer.WebForms" tagprefix="telerik" %>

<asp:Content ID="Siguiente" ContentPlaceHolderID="SiguienteLinkButton" runat="server">
</asp:Content>
<asp:Content ID="Anterior" ContentPlaceHolderID="AnteriorLinkButton" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReporteProteccionExistentePorAreaOrganizacionalYAmenaza" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteProteccionExistentePorAreaOrganizacionalYAmenaza">
    </telerik:ReportViewer>
</asp:Content>
