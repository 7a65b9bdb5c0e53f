<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAmenazasPorRangoYNivel.aspx.vb" Inherits="ZalsaNex.VerAmenazasPorRangoYNivel" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAmenazasPorRangoYNivel" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Amenazas por rango de pérdida y nivel de riesgo" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblAmenazasRangoNivel" runat="server" Text="Amenazas por rango de pérdida y nivel de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaAmenazasNiveles" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaAmenazasPorRangoPerdida" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
