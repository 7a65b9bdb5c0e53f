<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeguimientoPlanMitigacionRiesgos.aspx.vb" Inherits="ZalsaNex.SeguimientoPlanMitigacionRiesgos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeguimientoPlanMitigacionRiesgos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblPlanMitigacion" runat="server" Text="Seguimiento del plan de mitigación de riesgos" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapPlanearSeguimiento" runat="server" />
            <asp:LinkButton ID="lnkPlanearSeguimiento" runat="server" Text="Planear el seguimiento" CausesValidation="false" /></li>
        <li><uc:BotonActividadProceso ID="bapEjecutarSeguimientoMonitoreo" runat="server" />
            <asp:LinkButton ID="lnkEjecutarSeguimiento" runat="server" Text="Ejecutar el seguimiento" CausesValidation="false" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
