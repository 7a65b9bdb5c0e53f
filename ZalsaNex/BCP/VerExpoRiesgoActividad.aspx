<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoActividad.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoActividad" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoActividad" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblActividad" runat="server" Text="Actividad" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Label ID="lblDatosCategoria" runat="server" Text="Datos Categoria" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoDeActividadesPorCategoria" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoDeActividadesPorCategoria" />
    <asp:Label ID="lblDatosActividad" runat="server" Text="Datos Actividad" />
    <telerik:ReportViewer ID="rvReporteGraficaFactorExpoDeCategoriasPorActividad" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaFactorExpoDeCategoriasPorActividad" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
