<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarTemaAyuda.aspx.vb" Inherits="ZalsaNex.EditarTemaAyuda" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarTemaAyuda" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdTema" runat="server" Style="display:none" />
    <h2>Tema de ayuda</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <table>
        <tr><td><asp:Label ID="lblNombreTema" runat="server" Text="Título:" /></td>
            <td><asp:TextBox ID="txtTitulo" runat="server" MaxLength="200" Columns="50" />
                <asp:RequiredFieldValidator ID="rfvTitulo" runat="server" ControlToValidate="txtTitulo" ErrorMessage="El título es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionTitulo" runat="server" Text="" /></td></tr>
        <tr><td><asp:Label ID="lblIdPadre" runat="server" Text="Tema padre:" /></td>
            <td><asp:DropDownList ID="drpIdPadre" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPagina" runat="server" Text="Página:" /></td>
            <td><asp:DropDownList ID="drpPagina" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblHTML" runat="server" Text="Página HTML de ayuda:" /></td>
            <td><asp:TextBox ID="txtPaginaHTMLAyuda" runat="server" MaxLength="200" Columns="50" /></td></tr>
        <tr><td><asp:Label ID="lblOrden" runat="server" Text="Orden:" /></td>
            <td><asp:TextBox ID="txtOrden" runat="server" MaxLength="5" />
                <asp:RequiredFieldValidator ID="rfvOrden" runat="server" ControlToValidate="txtOrden" ErrorMessage="El orden es obligatorio." Text="*" />
                <asp:Label ID="Label2" runat="server" Text="" />
                <asp:CustomValidator ID="cvNumeroOrden" runat="server" ControlToValidate="txtOrden" ErrorMessage="Debe ingresar un valor entero" Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblParametro" runat="server" Text="Parámetro:" /></td>
            <td><asp:TextBox ID="txtParametro" runat="server" MaxLength="100" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsTemaAyuda" runat="server" CssClass="error" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Volver" CausesValidation="false" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
</asp:Content>
