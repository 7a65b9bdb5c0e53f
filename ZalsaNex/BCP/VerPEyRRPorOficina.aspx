<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorOficina.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorOficina" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorOficina" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblNoOficinas" runat="server" Text="No Oficinas" />
    <asp:GridView ID="gvProteccionExistente" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaPEPorOficina" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorOficina" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
