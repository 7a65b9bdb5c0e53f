<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionControlesNecesarios.aspx.vb" Inherits="ZalsaNex.SeleccionControlesNecesarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionControlesNecesarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Seleccionar los controles necesarios" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 4" /></div>
    <div><asp:Label ID="lblSeleccionControlesNecesarios" runat="server" Text="Seleccionar los controles necesarios" /></div>
    <div><uc:BotonActividadProceso ID="bapIdentificarControlesNecesarios" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEvaluarProteccion" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapControlesDependencias" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEvaluarSatisfaccion" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapOpinionDiseñador" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapSituacionActual" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapPlanManejoRiesgo" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEvaluacionAmenazas" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapReportes" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
