<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoReqTipoArea.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoReqTipoArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoReqTipoArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosTipoArea" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblTipoArea" runat="server" Text="Tipo Area" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
