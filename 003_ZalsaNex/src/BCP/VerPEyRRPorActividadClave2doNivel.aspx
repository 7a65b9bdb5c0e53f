<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorActividadClave2doNivel.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorActividadClave2doNivel" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorActividadClave2doNivel" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPagina" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaArea" runat="server" Visible="false" Text="Ruta Area" />
    <asp:Label ID="lblRutaCategoria" runat="server" Visible="false" Text="Ruta Categoria" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTituloArea" runat="server" Visible="false" Text="Titulo Area" />
    <asp:Label ID="lblTituloCategoria" runat="server" Visible="false" Text="Titulo Categoria" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:GridView ID="gvProtExistenteArea" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:GridView ID="gvProtExistenteCategoria" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:GridView ID="gvRequerimiento" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaPEPorActividad2doNivel" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorActividad2doNivel" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
