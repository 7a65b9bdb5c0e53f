<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PlanearMonitoreoYControlRiesgo.aspx.vb" Inherits="ZalsaNex.PlanearMonitoreoYControlRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPlanearMonitoreoYControlRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblSeguimientoPlanMitigacion" runat="server" Text="Seguimiento del plan de mitigación de riesgos" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapPlanearSeguimiento" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapEjecutarSeguimiento" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
