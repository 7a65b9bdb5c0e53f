<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoReqArea.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoReqArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoReqArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosArea" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblRequerimientos" runat="server" Text="Requerimientos" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaExpoRiesgoDeRequerimientosPorArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaExpoRiesgoDeRequerimientosPorArea" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
