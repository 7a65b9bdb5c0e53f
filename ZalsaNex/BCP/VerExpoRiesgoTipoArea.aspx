<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoTipoArea.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoTipoArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoTipoArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblNumFila" runat="server" Text="Num Fila" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblTipoArea" runat="server" Text="Tipo Area" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Label ID="lblDatosCategoria" runat="server" Text="Datos Categoria" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoPorCategoriaAndTipoArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoPorCategoriaAndTipoArea" />
    <asp:Label ID="lblDatosTipoArea" runat="server" Text="Datos Tipo Area" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoPorTipoAreaAndCategoria" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoPorTipoAreaAndCategoria" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
