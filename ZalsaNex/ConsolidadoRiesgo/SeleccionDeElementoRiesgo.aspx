<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionDeElementoRiesgo.aspx.vb" Inherits="ZalsaNex.SeleccionDeElementoRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionDeElementoRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblClaseRiesgo" runat="server" Text="" Style="display:none" /></div>
    <h2><asp:Label ID="lblTitulo" runat="server" Text="" /></h2>
    <div>Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" /></div>
    <div>Consolidar por:</div>
    <ul>
        <li><asp:LinkButton ID="lnkArea" runat="server" Text="Área organizacional" CausesValidation="false" /></li>
        <li><asp:LinkButton ID="lnkCategoria" runat="server" Text="Categoría de riesgo" CausesValidation="false" /></li>
        <li><asp:LinkButton ID="lnkProceso" runat="server" Text="Proceso" CausesValidation="false" /></li>
    </ul>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
