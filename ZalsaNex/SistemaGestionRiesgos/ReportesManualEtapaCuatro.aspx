<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaCuatro.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaCuatro" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaCuatro" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 4" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 4, selección de controles" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgSAPEPorCategoria" runat="server" AlternateText="SAPE por categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlSAPEPorCategoria" runat="server" Text="SAPE por categoría" CausesValidation="false" />
            <asp:Label ID="lblSAPEPorCategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgSAPEPorArea" runat="server" AlternateText="SAPE por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlSAPEPorArea" runat="server" Text="SAPE por área" CausesValidation="false" />
            <asp:Label ID="lblSAPEPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgSAPEPorEscenario" runat="server" AlternateText="SAPE por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlSAPEPorEscenario" runat="server" Text="SAPE por escenario" CausesValidation="false" />
            <asp:Label ID="lblSAPEPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgObjetivoControlPorEscenario" runat="server" AlternateText="Objetivo control por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlObjetivoControlPorEscenario" runat="server" Text="Objetivo control por escenario" CausesValidation="false" />
            <asp:Label ID="lblObjetivoControlPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasObjetivosControl" runat="server" AlternateText="Estadísticas objetivos control" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasObjetivosControl" runat="server" Text="Estadísticas objetivos control" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasObjetivosControl" runat="server" /></li>
        <li><asp:ImageButton ID="imgEvalAmenazasDDC" runat="server" AlternateText="Evaluación amenazas DDC" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEvalAmenazasDDC" runat="server" Text="Evaluación amenazas DDC" CausesValidation="false" />
            <asp:Label ID="lblEvalAmenazasDDC" runat="server" /></li>
        <li><asp:ImageButton ID="imgEvalAmenazasDDCPorCategoria" runat="server" AlternateText="Evaluación amenazas DDC por categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEvalAmenazasDDCPorCategoria" runat="server" Text="Evaluación amenazas DDC por categoría" CausesValidation="false" />
            <asp:Label ID="lblEvalAmenazasDDCPorCategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgEvalAmenazasPorAgente" runat="server" AlternateText="Evaluación amenazas por agente" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEvalAmenazasPorAgente" runat="server" Text="Evaluación amenazas por agente" CausesValidation="false" />
            <asp:Label ID="lblEvalAmenazasPorAgente" runat="server" /></li>
        <li><asp:ImageButton ID="imgEvalAmenazasPorAgenteySegmento" runat="server" AlternateText="Evaluación amenazas por agente y segmento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEvalAmenazasPorAgenteySegmento" runat="server" Text="Evaluación amenazas por agente y segmento" CausesValidation="false" />
            <asp:Label ID="lblEvalAmenazasPorAgenteySegmento" runat="server" /></li>
        <li><asp:ImageButton ID="imgEvalAmenazasPorSegmento" runat="server" AlternateText="Evaluación amenazas por segmento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEvalAmenazasPorSegmento" runat="server" Text="Evaluación amenazas por segmento" CausesValidation="false" />
            <asp:Label ID="lblEvalAmenazasPorSegmento" runat="server" /></li>
        <li><asp:ImageButton ID="imgAccionesTratamiento" runat="server" AlternateText="Acciones tratamiento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAccionesTratamiento" runat="server" Text="Acciones tratamiento" CausesValidation="false" />
            <asp:Label ID="lblAccionesTratamiento" runat="server" /></li>
        <li><asp:ImageButton ID="imgSeguimientoAccionesTratamiento" runat="server" AlternateText="Seguimiento acciones tratamiento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlSeguimientoAccionesTratamiento" runat="server" Text="Seguimiento acciones tratamiento" CausesValidation="false" />
            <asp:Label ID="lblSeguimientoAccionesTratamiento" runat="server" /></li>
        <li><asp:ImageButton ID="imgAccionesTratamientoPorEstado" runat="server" AlternateText="Acciones tratamiento por estado" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAccionesTratamientoPorEstado" runat="server" Text="Acciones tratamiento por estado" CausesValidation="false" />
            <asp:Label ID="lblAccionesTratamientoPorEstado" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasAtPorEstado" runat="server" AlternateText="Estadísticas AT por estado" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasAtPorEstado" runat="server" Text="Estadísticas AT por estado" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasAtPorEstado" runat="server" /></li>
        <li><asp:ImageButton ID="imgOtrosReportes" runat="server" AlternateText="Otros reportes" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlOtrosReportes" runat="server" Text="Otros reportes" CausesValidation="false" />
            <asp:Label ID="lblOtrosReportes" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
