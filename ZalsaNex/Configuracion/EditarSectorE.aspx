<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarSectorE.aspx.vb" Inherits="ZalsaNex.EditarSectorE" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarSectorE" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdSectorE" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="" /></td><td><asp:Label ID="lblNombreE" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblEditarSectorE" runat="server" Text="Sector económico" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblNombreSectorE" runat="server" Text="Nombre:" /></td>
            <td><asp:TextBox ID="txtNombreSectorE" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvSectorE" runat="server" ControlToValidate="txtNombreSectorE" ErrorMessage="El nombre del sector es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionNombre" runat="server" Text="" /></td></tr>
        <tr><td><asp:Label ID="lblDescSectorE" runat="server" Text="Descripción:" /></td>
            <td><asp:TextBox ID="txtDescSectorE" runat="server" TextMode="MultiLine" Rows="3" Columns="50" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsEditarSectorE" runat="server" CssClass="error" />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
