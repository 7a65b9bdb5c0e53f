<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRIEscenarioNivelDos.aspx.vb" Inherits="ZalsaNex.PerfilRIEscenarioNivelDos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRIEscenarioNivelDos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivelRojo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivelAmarillo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivelNaranja" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivelVerde" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRIEscenario" runat="server" Text="Perfil de riesgo inherente por escenario" /></div>
    <div><asp:Label ID="lblDatosEscenario" runat="server" Text="Datos del escenario" /></div>
    <div><asp:Label ID="lblNombreEscenario" runat="server" Text="Escenario:" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNuneroTotalAmenazas" runat="server" Text="Número total de amenazas:" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRiesgoCategoria" runat="server" Text="Riesgo inherente:" /></div>
    <div><asp:Label ID="lblRiesgoInherente" runat="server" Text="" /></div>
    <div><asp:Label ID="lblSignificadoRiesgoInherente" runat="server" Text="Significado del riesgo inherente:" /></div>
    <div><asp:Label ID="lblSignificadoRiesgo" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNivel1" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNivel4" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNivel2" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNivel3" runat="server" Text="" /></div>
    <div><asp:Label ID="lblMuyAlto" runat="server" Text="" /></div>
    <div><asp:LinkButton ID="lnkNivelMuyAlto" runat="server" Text="Ver amenazas de nivel muy alto" Visible="false" CausesValidation="false" /></div>
    <div><asp:Label ID="lblVerMA" runat="server" Text="Ver" /></div>
    <div><asp:Label ID="lblAlta" runat="server" Text="" /></div>
    <div><asp:LinkButton ID="lnkNivelAlta" runat="server" Text="Ver amenazas de nivel alto" Visible="false" CausesValidation="false" /></div>
    <div><asp:Label ID="lblAlto" runat="server" Text="" /></div>
    <div><asp:LinkButton ID="lnkNivelAlto" runat="server" Text="Ver amenazas de nivel medio" Visible="false" CausesValidation="false" /></div>
    <div><asp:Label ID="lblVerA" runat="server" Text="Ver" /></div>
    <div><asp:Label ID="lblAceptable" runat="server" Text="" /></div>
    <div><asp:LinkButton ID="lnkNivelAceptable" runat="server" Text="Ver amenazas de nivel aceptable" Visible="false" CausesValidation="false" /></div>
    <div><asp:Label ID="lblVer" runat="server" Text="Ver" /></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfileriesgoInherentePorEscenarioNivel2" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorEscenarioNivel2"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
