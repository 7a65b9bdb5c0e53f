<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AlcanceControles.aspx.vb" Inherits="ZalsaNex.AlcanceControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAlcanceControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Alcance de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.1" /></div>
    <div><asp:Label ID="lblAlcanceControles" runat="server" Text="Alcance de los controles" /></div>
    <div><uc:BotonActividadProceso ID="bapACPorEscenario" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapACPorArea" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapACPorEstudio" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
