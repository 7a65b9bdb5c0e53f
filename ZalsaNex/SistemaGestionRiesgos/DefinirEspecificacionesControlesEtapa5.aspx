<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DefinirEspecificacionesControlesEtapa5.aspx.vb" Inherits="ZalsaNex.DefinirEspecificacionesControlesEtapa5" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDefinirEspecificacionesControlesEtapa5" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Definir las especificaciones para implantar los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 5" /></div>
    <div><asp:Label ID="lblDefinirEspecificaciones" runat="server" Text="Definir las especificaciones para implantar los controles" /></div>
    <div><uc:BotonActividadProceso ID="bapAlcanceDeControles" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapAnalisisCostoBeneficio" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapAnalisisCostoEfectividad" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapDefinirEspecificacionesDeControles" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
