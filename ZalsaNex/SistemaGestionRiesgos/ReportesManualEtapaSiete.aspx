<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaSiete.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaSiete" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaSiete" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 7" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 7, monitoreo de riesgos" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgOficinasMonitoreadas" runat="server" AlternateText="Oficinas monitoreadas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlOficinasMonitoreadas" runat="server" Text="Oficinas monitoreadas" CausesValidation="false" />
            <asp:Label ID="lblOficinasMonitoreadas" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazaSinControles" runat="server" AlternateText="Amenaza sin controles" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazaSinControles" runat="server" Text="Amenaza sin controles" CausesValidation="false" />
            <asp:Label ID="lblAmenazaSinControles" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRRPorArea" runat="server" AlternateText="Reporte RR por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRRPorArea" runat="server" Text="Reporte RR por área" CausesValidation="false" />
            <asp:Label ID="lblReporteRRPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRRPorOficina" runat="server" AlternateText="Reporte RR por oficina" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRRPorOficina" runat="server" Text="Reporte RR por oficina" CausesValidation="false" />
            <asp:Label ID="lblReporteRRPorOficina" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRRPorEscenario" runat="server" AlternateText="Reporte RR por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRRPorEscenario" runat="server" Text="Reporte RR por escenario" CausesValidation="false" />
            <asp:Label ID="lblReporteRRPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRRPorCategoria" runat="server" AlternateText="Reporte RR por categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRRPorCategoria" runat="server" Text="Reporte RR por categoría" CausesValidation="false" />
            <asp:Label ID="lblReporteRRPorCategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteHistoricoPorArea" runat="server" AlternateText="Reporte histórico por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteHistoricoPorArea" runat="server" Text="Reporte histórico por área" CausesValidation="false" />
            <asp:Label ID="lblReporteHistoricoPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteHistoricoPorOficina" runat="server" AlternateText="Reporte histórico por oficina" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteHistoricoPorOficina" runat="server" Text="Reporte histórico por oficina" CausesValidation="false" />
            <asp:Label ID="lblReporteHistoricoPorOficina" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteHistoricoPorEscenario" runat="server" AlternateText="Reporte histórico por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteHistoricoPorEscenario" runat="server" Text="Reporte histórico por escenario" CausesValidation="false" />
            <asp:Label ID="lblReporteHistoricoPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteHistoricoPorCategoria" runat="server" AlternateText="Reporte histórico por categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteHistoricoPorCategoria" runat="server" Text="Reporte histórico por categoría" CausesValidation="false" />
            <asp:Label ID="lblReporteHistoricoPorCategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgAccionesMejoramiento" runat="server" AlternateText="Acciones mejoramiento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAccionesMejoramiento" runat="server" Text="Acciones mejoramiento" CausesValidation="false" />
            <asp:Label ID="lblAccionesMejoramiento" runat="server" /></li>
        <li><asp:ImageButton ID="imgPlaneacionAccionMejoramiento" runat="server" AlternateText="Planeación acción mejoramiento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPlaneacionAccionMejoramiento" runat="server" Text="Planeación acción mejoramiento" CausesValidation="false" />
            <asp:Label ID="lblPlaneacionAccionMejoramiento" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasPorEstado" runat="server" AlternateText="Estadísticas por estado" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasPorEstado" runat="server" Text="Estadísticas por estado" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasPorEstado" runat="server" /></li>
        <li><asp:ImageButton ID="imgIncumplimientosPorArea" runat="server" AlternateText="Incumplimientos por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlIncumplimientosPorArea" runat="server" Text="Incumplimientos por área" CausesValidation="false" />
            <asp:Label ID="lblIncumplimientosPorArea" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
