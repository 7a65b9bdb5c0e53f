<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PlanMejoramientoBcp.aspx.vb" Inherits="ZalsaNex.PlanMejoramientoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPlanMejoramientoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcpGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblPlanManejoRiesgo" runat="server" Text="Plan Manejo Riesgo" />
    <uc:BotonActividadProceso ID="bapAccionesMonitAnterior" runat="server" />
    <uc:BotonActividadProceso ID="bapDefinicionPlan" runat="server" />
    <uc:BotonActividadProceso ID="bapPlanearSeguimiento" runat="server" />
    <uc:BotonActividadProceso ID="bapEjecutarSeguimiento" runat="server" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
