<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaCinco.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaCinco" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaCinco" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 5" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 5, especificaciones de los controles" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgControlesPorEscenario" runat="server" AlternateText="Controles por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlControlesPorEscenario" runat="server" Text="Controles por escenario" CausesValidation="false" />
            <asp:Label ID="lblControlesPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazasPorEscenario" runat="server" AlternateText="Amenazas por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazasPorEscenario" runat="server" Text="Amenazas por escenario" CausesValidation="false" />
            <asp:Label ID="lblAmenazasPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgObjetivosPorEscenario" runat="server" AlternateText="Objetivos por escenario" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlObjetivosPorEscenario" runat="server" Text="Objetivos por escenario" CausesValidation="false" />
            <asp:Label ID="lblObjetivosPorEscenario" runat="server" /></li>
        <li><asp:ImageButton ID="imgControlesPorArea" runat="server" AlternateText="Controles por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlControlesPorArea" runat="server" Text="Controles por área" CausesValidation="false" />
            <asp:Label ID="lblControlesPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgAmenazasPorArea" runat="server" AlternateText="Amenazas por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAmenazasPorArea" runat="server" Text="Amenazas por área" CausesValidation="false" />
            <asp:Label ID="lblAmenazasPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgObjetivosPorArea" runat="server" AlternateText="Objetivos por área" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlObjetivosPorArea" runat="server" Text="Objetivos por área" CausesValidation="false" />
            <asp:Label ID="lblObjetivosPorArea" runat="server" /></li>
        <li><asp:ImageButton ID="imgControlesPorEstudio" runat="server" AlternateText="Controles por estudio" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlControlesPorEstudio" runat="server" Text="Controles por estudio" CausesValidation="false" />
            <asp:Label ID="lblControlesPorEstudio" runat="server" /></li>
        <li><asp:ImageButton ID="imgAnalisisCosto" runat="server" AlternateText="Análisis costo" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAnalisisCosto" runat="server" Text="Análisis costo" CausesValidation="false" />
            <asp:Label ID="lblAnalisisCosto" runat="server" /></li>
        <li><asp:ImageButton ID="imgAnalisisCostoBeneficio" runat="server" AlternateText="Análisis costo beneficio" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAnalisisCostoBeneficio" runat="server" Text="Análisis costo beneficio" CausesValidation="false" />
            <asp:Label ID="lblAnalisisCostoBeneficio" runat="server" /></li>
        <li><asp:ImageButton ID="imgAnalisisCostoEfectividad" runat="server" AlternateText="Análisis costo efectividad" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlAnalisisCostoEfectividad" runat="server" Text="Análisis costo efectividad" CausesValidation="false" />
            <asp:Label ID="lblAnalisisCostoEfectividad" runat="server" /></li>
        <li><asp:ImageButton ID="imgEspeficicaciones" runat="server" AlternateText="Especificaciones" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlEspeficicaciones" runat="server" Text="Especificaciones" CausesValidation="false" />
            <asp:Label ID="lblEspeficicaciones" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
