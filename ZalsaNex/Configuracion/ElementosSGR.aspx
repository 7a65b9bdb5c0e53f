<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ElementosSGR.aspx.vb" Inherits="ZalsaNex.ElementosSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cElementosSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstandar" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración / Elementos del SGR" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblElementosSGR" runat="server" Text="Elementos del sistema de gestión de riesgos" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <table>
        <tr><td><asp:ImageButton ID="imgEscenarioAplicacion" runat="server" AlternateText="Escenarios de aplicación" /></td>
            <td><asp:LinkButton ID="lnkUrlEscenarioAplicacion" runat="server" Text="Escenarios de aplicación" /></td>
            <td><asp:Label ID="lblEscenarioAplicacion" runat="server" Text="Escenarios de riesgo de aplicaciones" /></td></tr>
        <tr><td><asp:ImageButton ID="imgEscenarioTI" runat="server" AlternateText="Escenarios de TI" /></td>
            <td><asp:LinkButton ID="lnkUrlEscenarioTI" runat="server" Text="Escenarios de TI" /></td>
            <td><asp:Label ID="lblEscenarioTI" runat="server" Text="Escenarios de tecnología de información" /></td></tr>
        <tr><td><asp:ImageButton ID="imgEscenarioIT" runat="server" AlternateText="Escenarios de IT" /></td>
            <td><asp:LinkButton ID="lnkUrlEscenarioIT" runat="server" Text="Escenarios de IT" /></td>
            <td><asp:Label ID="lblEscenarioIT" runat="server" Text="Escenarios de infraestructura tecnológica" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCategoria" runat="server" AlternateText="Categorías de riesgo" /></td>
            <td><asp:LinkButton ID="lnkUrlCategoria" runat="server" Text="Categorías de riesgo" /></td>
            <td><asp:Label ID="lblCategoria" runat="server" Text="Categorías de riesgo y sus amenazas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAmenaza" runat="server" AlternateText="Amenazas" /></td>
            <td><asp:LinkButton ID="lnkUrlAmenaza" runat="server" Text="Amenazas" /></td>
            <td><asp:Label ID="lblAmenaza" runat="server" Text="Catálogo de amenazas y sus controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgControl" runat="server" AlternateText="Controles" /></td>
            <td><asp:LinkButton ID="lnkUrlControl" runat="server" Text="Controles" /></td>
            <td><asp:Label ID="lblControl" runat="server" Text="Catálogo de controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgObjControl" runat="server" AlternateText="Objetivos de control" /></td>
            <td><asp:LinkButton ID="lnkUrlObjControl" runat="server" Text="Objetivos de control" /></td>
            <td><asp:Label ID="lblObjControl" runat="server" Text="Catálogo de objetivos de control" /></td></tr>
        <tr><td><asp:ImageButton ID="imgActivo" runat="server" AlternateText="Activos impactados" /></td>
            <td><asp:LinkButton ID="lnkUrlActivo" runat="server" Text="Activos impactados" /></td>
            <td><asp:Label ID="lblActivo" runat="server" Text="Activos que las amenazas impactan" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAgente" runat="server" AlternateText="Agentes generadores" /></td>
            <td><asp:LinkButton ID="lnkUrlAgente" runat="server" Text="Agentes generadores" /></td>
            <td><asp:Label ID="lblAgente" runat="server" Text="Agentes generadores de amenazas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVulnerabilidad" runat="server" AlternateText="Vulnerabilidades" /></td>
            <td><asp:LinkButton ID="lnkUrlVulnerabilidad" runat="server" Text="Vulnerabilidades" /></td>
            <td><asp:Label ID="lblVulnerabilidad" runat="server" Text="Catálogo de vulnerabilidades" /></td></tr>
        <tr><td><asp:ImageButton ID="imgFrecuenciaAplicacionControl" runat="server" AlternateText="Frecuencia de ejecución de controles" /></td>
            <td><asp:LinkButton ID="lnkUrlFrecuenciaAplicacionControl" runat="server" Text="Frecuencia de ejecución de controles" /></td>
            <td><asp:Label ID="lblFrecuenciaAplicacionControl" runat="server" Text="Frecuencias de aplicación de los controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgFrecuencia" runat="server" AlternateText="Frecuencia de amenazas" /></td>
            <td><asp:LinkButton ID="lnkUrlFrecuencia" runat="server" Text="Frecuencia de amenazas" /></td>
            <td><asp:Label ID="lblFrecuencia" runat="server" Text="Frecuencias de ocurrencia de las amenazas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgRango" runat="server" AlternateText="Rangos de pérdida" /></td>
            <td><asp:LinkButton ID="lnkUrlRango" runat="server" Text="Rangos de pérdida" /></td>
            <td><asp:Label ID="lblRango" runat="server" Text="Tipos de impacto y rangos de pérdida" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCostoControles" runat="server" AlternateText="Costos de controles" /></td>
            <td><asp:LinkButton ID="lnkUrlCostoControles" runat="server" Text="Costos de controles" /></td>
            <td><asp:Label ID="lblCostoControles" runat="server" Text="Rangos de costo de los controles" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
