<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExpoRiesgoReqActividad.aspx.vb" Inherits="ZalsaNex.VerExpoRiesgoReqActividad" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExpoRiesgoReqActividad" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblRequerimientos" runat="server" Text="Requerimientos" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaExpoRiesgoDeRequerimientosPorActividad" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaExpoRiesgoDeRequerimientosPorActividad" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
