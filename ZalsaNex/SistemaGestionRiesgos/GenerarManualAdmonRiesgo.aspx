<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="GenerarManualAdmonRiesgo.aspx.vb" Inherits="ZalsaNex.GenerarManualAdmonRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cGenerarManualAdmonRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgMarcoReferencia" runat="server" AlternateText="Marco referencia" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlMarcoReferencia" runat="server" Text="Marco referencia" CausesValidation="false" />
            <asp:Label ID="lblMarcoReferencia" runat="server" /></li>
        <li><asp:ImageButton ID="imgValorarRiesgos" runat="server" AlternateText="Valorar riesgos potenciales" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlValorarRiesgosPotenciales" runat="server" Text="Valorar riesgos potenciales" CausesValidation="false" />
            <asp:Label ID="lblValorarRiesgos" runat="server" /></li>
        <li><asp:ImageButton ID="imgMapaRiesgos" runat="server" AlternateText="Mapa de riesgos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlMapaDeRiesgos" runat="server" Text="Mapa de riesgos" CausesValidation="false" />
            <asp:Label ID="lblMapaDeRiesgos" runat="server" /></li>
        <li><asp:ImageButton ID="imgSeleccionControles" runat="server" AlternateText="Selección controles" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlSeleccionConroles" runat="server" Text="Selección controles" CausesValidation="false" />
            <asp:Label ID="lblSeleccionControles" runat="server" /></li>
        <li><asp:ImageButton ID="imgDefinirEspecificaciones" runat="server" AlternateText="Definir especificaciones" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlDefinirEspecificaciones" runat="server" Text="Definir especificaciones" CausesValidation="false" />
            <asp:Label ID="lblDefinirEspeficicaciones" runat="server" /></li>
        <li><asp:ImageButton ID="imgGuiasAutocontrol" runat="server" AlternateText="Guías autocontrol" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlGuiasAutocontrol" runat="server" Text="Guías autocontrol" CausesValidation="false" />
            <asp:Label ID="lblGuiasAutocontrol" runat="server" /></li>
        <li><asp:ImageButton ID="imgMonitoreo" runat="server" AlternateText="Guías monitoreo" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlGuiasMonitoreo" runat="server" Text="Guías monitoreo" CausesValidation="false" />
            <asp:Label ID="lblGuiasMonitoreo" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
