<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AdminAuditoria.aspx.vb" Inherits="ZalsaNex.LocalizarAmenazasEnMatrices" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cLocalizarAmenazasEnMatrices" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos &gt; Matrices de riesgo" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblMatricesRiesgo" runat="server" Text="Localizar amenazas en las matrices de riesgo" /></div>
    <div><uc:BotonActividadProceso ID="bapEscenariosDependencias" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEscenariosRiesgos" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapDependenciasRiesgos" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
