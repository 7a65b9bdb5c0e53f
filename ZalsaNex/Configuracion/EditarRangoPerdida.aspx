<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRangoPerdida.aspx.vb" Inherits="ZalsaNex.EditarRangoPerdida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRangoPerdida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRangoPerdida" runat="server" Style="display:none" />
    <asp:Label ID="lblIdImpacto" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMetodo" runat="server" Style="display:none" />
    <asp:Label ID="lblValorImpacto" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Rangos de pérdida" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarRangoPerdida" runat="server" Text="Rango de pérdida" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblTipoImpacto" runat="server" Text="Tipo de impacto" /></td>
            <td><asp:Label ID="lblNombreTipoImpacto" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblImpacto" runat="server" Text="Impacto" /></td>
            <td><asp:Label ID="lblValorImpactoNombre" runat="server" /> <asp:Label ID="lblMillon" runat="server" Text="(valores en millones)" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcion" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcion" runat="server" MaxLength="200" />
                <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" Display="Dynamic" Text="La descripción es obligatoria." />
                <asp:Label ID="Label2" runat="server" Text="(obligatorio)" />
                <asp:CustomValidator ID="cvDescripcion" runat="server" ControlToValidate="txtDescripcion" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblValorInicial" runat="server" Text="Valor inicial" /></td>
            <td><asp:TextBox ID="txtValorInicial" runat="server" MaxLength="20" />
                <asp:RequiredFieldValidator ID="rfvValorInicial" runat="server" ControlToValidate="txtValorInicial" Display="Dynamic" Text="El valor inicial es obligatorio." />
                <asp:Label ID="lblValorInicialObligatorio" runat="server" Text="(obligatorio)" />
                <asp:CustomValidator ID="cvValorInicial" runat="server" ControlToValidate="txtValorInicial" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblValorFinal" runat="server" Text="Valor final" /></td>
            <td><asp:TextBox ID="txtValorFinal" runat="server" MaxLength="20" />
                <asp:RequiredFieldValidator ID="rfvValorFinal" runat="server" ControlToValidate="txtValorFinal" Display="Dynamic" Text="El valor final es obligatorio." />
                <asp:Label ID="Label1" runat="server" Text="(obligatorio)" />
                <asp:CustomValidator ID="cvValorFinal" runat="server" ControlToValidate="txtValorFinal" Display="Dynamic" /></td></tr>
    </table>
    <asp:Button ID="btnAgregarRango" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
