<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaTres.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaTres" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaTres" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 3" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 3, mapa de riesgos" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgRelacionEscenariosAreas" runat="server" AlternateText="Relación escenarios áreas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlRelacionEscenariosAreas" runat="server" Text="Relación escenarios áreas" CausesValidation="false" />
            <asp:Label ID="lblRelacionEscenariosAreas" runat="server" /></li>
        <li><asp:ImageButton ID="imgRelacionRiesgosEscenarios" runat="server" AlternateText="Relación riesgos escenarios" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlRelacionRiesgosEscenarios" runat="server" Text="Relación riesgos escenarios" CausesValidation="false" />
            <asp:Label ID="lblRelacionRiesgosEscenarios" runat="server" /></li>
        <li><asp:ImageButton ID="imgRelacionRiesgosAreas" runat="server" AlternateText="Relación riesgos áreas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlRelacionRiesgosAreas" runat="server" Text="Relación riesgos áreas" CausesValidation="false" />
            <asp:Label ID="lblRelacionRiesgosAreas" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazasEscenariosAreas" runat="server" AlternateText="Amenazas escenarios áreas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazasEscenariosAreas" runat="server" Text="Amenazas escenarios áreas" CausesValidation="false" />
            <asp:Label ID="lblAmenazasEscenariosAreas" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazasRiesgosEscenarios" runat="server" AlternateText="Amenazas riesgos escenarios" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazasRiesgosEscenarios" runat="server" Text="Amenazas riesgos escenarios" CausesValidation="false" />
            <asp:Label ID="lblAmenazasRiesgosEscenarios" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazasRiesgosAreas" runat="server" AlternateText="Amenazas riesgos áreas" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazasRiesgosAreas" runat="server" Text="Amenazas riesgos áreas" CausesValidation="false" />
            <asp:Label ID="lblAmenazasRiesgosAreas" runat="server" /></li>
        <li><asp:ImageButton ID="imgEscenariosObjetivos" runat="server" AlternateText="Escenarios objetivos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEscenariosObjetivos" runat="server" Text="Escenarios objetivos" CausesValidation="false" />
            <asp:Label ID="lblEscenariosObjetivos" runat="server" /></li>
        <li><asp:ImageButton ID="imgEstadisticasObjetivos" runat="server" AlternateText="Estadísticas objetivos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEstadisticasObjetivos" runat="server" Text="Estadísticas objetivos" CausesValidation="false" />
            <asp:Label ID="lblEstadisticasObjetivos" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
