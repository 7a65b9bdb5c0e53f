<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaDos.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaDos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaDos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 2" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 2, valorar riesgos potenciales" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgPriorizarRiesgos" runat="server" AlternateText="Priorizar riesgos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPriorizarRiesgos" runat="server" Text="Priorizar riesgos" CausesValidation="false" />
            <asp:Label ID="lblPriorizarRiesgos" runat="server" /></li>
        <li><asp:ImageButton ID="imgRiesgosCriticos" runat="server" AlternateText="Riesgos críticos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlRiesgosCriticos" runat="server" Text="Riesgos críticos" CausesValidation="false" />
            <asp:Label ID="lblRiesgosCriticos" runat="server" /></li>
        <li><asp:ImageButton ID="imgDocumentacionAmenazas" runat="server" AlternateText="Documentación amenazas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlDocumentacionAmenazas" runat="server" Text="Documentación amenazas" CausesValidation="false" />
            <asp:Label ID="lblDocumentacionAmenazas" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasAmenazaCategoria" runat="server" AlternateText="Estadísticas amenaza categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasAmenazaCategoria" runat="server" Text="Estadísticas amenaza categoría" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasAmenazaCategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasAmenazaArea" runat="server" AlternateText="Estadísticas amenaza área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasAmenazaArea" runat="server" Text="Estadísticas amenaza área" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasAmenazaArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasAmenazaEscenario" runat="server" AlternateText="Estadísticas amenaza escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasAmenazaEscenario" runat="server" Text="Estadísticas amenaza escenario" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasAmenazaEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRICategoria" runat="server" AlternateText="Reporte RI categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRICategoria" runat="server" Text="Reporte RI categoría" CausesValidation="false" />
            <asp:Label ID="lblReporteRICategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRIArea" runat="server" AlternateText="Reporte RI área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRIArea" runat="server" Text="Reporte RI área" CausesValidation="false" />
            <asp:Label ID="lblReporteRIArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgReporteRIEscenario" runat="server" AlternateText="Reporte RI escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlReporteRIEscenario" runat="server" Text="Reporte RI escenario" CausesValidation="false" />
            <asp:Label ID="lblReporteRIEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgPerfilRICategoria" runat="server" AlternateText="Perfil RI categoría" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPerfilRICategoria" runat="server" Text="Perfil RI categoría" CausesValidation="false" />
            <asp:Label ID="lblPerfilRICategoria" runat="server" /></li>
        <li><asp:ImageButton ID="imgPerfilRIArea" runat="server" AlternateText="Perfil RI área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPerfilRIArea" runat="server" Text="Perfil RI área" CausesValidation="false" />
            <asp:Label ID="lblPerfilRIArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgPerfilRIEscenario" runat="server" AlternateText="Perfil RI escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPerfilRIEscenario" runat="server" Text="Perfil RI escenario" CausesValidation="false" />
            <asp:Label ID="lblPerfilRIEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgPerfilRIAgente" runat="server" AlternateText="Perfil RI agente" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPerfilRIAgente" runat="server" Text="Perfil RI agente" CausesValidation="false" />
            <asp:Label ID="lblPerfilRIAgente" runat="server" /></li>
        <li><asp:ImageButton ID="imgPerfilRISegmento" runat="server" AlternateText="Perfil RI segmento" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlPerfilRISegmento" runat="server" Text="Perfil RI segmento" CausesValidation="false" />
            <asp:Label ID="lblPerfilRISegmento" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
