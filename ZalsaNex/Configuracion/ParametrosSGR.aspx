<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ParametrosSGR.aspx.vb" Inherits="ZalsaNex.ParametrosSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cParametrosSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblParametrosSGR" runat="server" Text="Parámetros del método SGR" /></h2>
    <table>
        <tr><td><asp:ImageButton ID="imgControles" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlControles" runat="server" Text="Parámetros de controles" CausesValidation="false" /></td>
            <td><asp:Label ID="lblControles" runat="server" Text="Clases, efectividad y costos de los controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgProbabilidad" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlProbabilidadImpacto" runat="server" Text="Probabilidad e impacto" CausesValidation="false" /></td>
            <td><asp:Label ID="lblProbabilidad" runat="server" Text="Textos de probabilidad e impacto del método" /></td></tr>
        <tr><td><asp:ImageButton ID="imgRAC" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlRiesgoAntesControles" runat="server" Text="Riesgo inherente" CausesValidation="false" /></td>
            <td><asp:Label ID="lblRAC" runat="server" Text="Niveles de riesgo antes de controles" /></td></tr>
        <tr><td><asp:ImageButton ID="imgAnalisisRiesgos" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlEvalAmenazas" runat="server" Text="Evaluación de amenazas" CausesValidation="false" /></td>
            <td><asp:Label ID="lblAnalisisRiesgos" runat="server" Text="Criterios del análisis de riesgos" /></td></tr>
        <tr><td><asp:ImageButton ID="imgSituacionRR" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlSituacionActual" runat="server" Text="Situación actual" CausesValidation="false" /></td>
            <td><asp:Label ID="lblSituacionRR" runat="server" Text="Protección existente y riesgo residual" /></td></tr>
        <tr><td><asp:ImageButton ID="imgManejoRiesgo" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlManejoRiesgo" runat="server" Text="Manejo del riesgo" CausesValidation="false" /></td>
            <td><asp:Label ID="lblManejoRiesgo" runat="server" Text="Alternativas de tratamiento del riesgo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCheck" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlCheclist" runat="server" Text="Respuestas" CausesValidation="false" /></td>
            <td><asp:Label ID="lblCheck" runat="server" Text="Respuestas de las listas de chequeo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCriterios" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlCriteriosEvaluacion" runat="server" Text="Criterios de evaluación" CausesValidation="false" /></td>
            <td><asp:Label ID="lblCriterios" runat="server" Text="Criterios de evaluación de amenazas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgFactor" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlAspectosImpactados" runat="server" Text="Factores impactados" CausesValidation="false" /></td>
            <td><asp:Label ID="lblFactor" runat="server" Text="Aspectos que impacta una amenaza" /></td></tr>
        <tr><td><asp:ImageButton ID="imgMonitoreo" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlMonitoreo" runat="server" Text="Parámetros de monitoreo" CausesValidation="false" /></td>
            <td><asp:Label ID="lblMonitoreo" runat="server" Text="Parámetros del monitoreo de riesgos" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
