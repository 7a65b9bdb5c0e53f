<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoArea.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblArea" runat="server" Text="Area" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Label ID="lblDatosCategoria" runat="server" Text="Datos Categoria" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoDeAreasPorCategoria" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoDeAreasPorCategoria" />
    <asp:Label ID="lblDatosArea" runat="server" Text="Datos Area" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoDeCategoriasPorArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoDeCategoriasPorArea" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
