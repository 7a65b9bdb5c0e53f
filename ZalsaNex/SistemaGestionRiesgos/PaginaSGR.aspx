<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ContenidoSistemaGestionRiesgo.aspx.vb" Inherits="ZalsaNex.PaginaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPaginaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Metodología del sistema de gestión de riesgos" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEtapasSGR" runat="server" Text="Etapas de la metodología" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapEstablecerMarcoReferencia" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapValorarRiesgosPotenciales" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapElaborarMapaDeRiesgos" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapSeleccionControlesNecesarios" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapDefinirEspecificacionesParaImplantarControles" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapElaborarGuiasAutocontrol" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapMonitoreoRiesgo" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapGenerarManualAdminriesgos" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
