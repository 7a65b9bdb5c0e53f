<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarTipoE.aspx.vb" Inherits="ZalsaNex.EditarTipoE" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarTipoE" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdTipoE" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="" /></td><td><asp:Label ID="lblNombreE" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblEditarTipoEmpresa" runat="server" Text="Tipo de empresa" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMensExitoTipoE" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblNombreTipoE" runat="server" Text="Nombre:" /></td>
            <td><asp:TextBox ID="txtNombreTipoE" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvTipoE" runat="server" ControlToValidate="txtNombreTipoE" ErrorMessage="El nombre del tipo de empresa es obligatorio." Text="*" />
                <asp:Label ID="lblValidacion" runat="server" Text="" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsEditarTipoE" runat="server" CssClass="error" />
    <asp:Button ID="btnAgregarTE" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolverTE" runat="server" Text="Volver" CausesValidation="false" Visible="false" />
</asp:Content>
