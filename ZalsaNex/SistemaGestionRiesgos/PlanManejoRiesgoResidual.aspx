<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PlanManejoRiesgoResidual.aspx.vb" Inherits="ZalsaNex.PlanManejoRiesgoResidual" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPlanManejoRiesgoResidual" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Plan de manejo del riesgo residual" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.3" /></div>
    <div><asp:Label ID="lblPlanManejoRiesgo" runat="server" Text="Plan de manejo del riesgo residual" /></div>
    <div><uc:BotonActividadProceso ID="bapDefinicionPlan" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapPlanearSeguimiento" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEjecutarSeguimiento" runat="server" /></div>
    <div><asp:DropDownList ID="drpReporte" runat="server"><asp:ListItem Value="1" Text="Amenazas, debilidades y controles" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
