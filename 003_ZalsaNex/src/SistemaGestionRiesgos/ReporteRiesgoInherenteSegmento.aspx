<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoInherenteSegmento.aspx.vb" Inherits="ZalsaNex.ReporteRISegmento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReporteRISegmento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAgente" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRISegmento" runat="server" Text="Perfil risegmento" /></div>
    <div><asp:Label ID="lblNoSegmento" runat="server" Text="No segmento" /></div>
    <div><asp:GridView ID="gvPerfilRISegmento" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay datos para mostrar">
        <Columns>
            TODO
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaRiesgoInherentePorSegmento" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaRiesgoInherentePorSegmento"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
