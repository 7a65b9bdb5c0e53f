<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCostoControles.aspx.vb" Inherits="ZalsaNex.EditarCostoControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCostoControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdFactorCostoControl" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblMantenimientoCostoControles" runat="server" Text="Mantenimiento del costo de los controles" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblCosto" runat="server" Text="Costo" /><br />
    <asp:Label ID="lblSignificadoCosto" runat="server" /><br />
    <asp:Label ID="lblValorInicial" runat="server" Text="Valor inicial" /><br />
    <asp:TextBox ID="txtValorInicial" runat="server" MaxLength="18" />
    <asp:RequiredFieldValidator ID="rfvValorInicial" runat="server" ControlToValidate="txtValorInicial" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblValorInicialObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvValorInicial" runat="server" ControlToValidate="txtValorInicial" ErrorMessage="Valor no válido" Display="Dynamic" />
    <asp:Label ID="lblValorFinal" runat="server" Text="Valor final" /><br />
    <asp:TextBox ID="txtValorFinal" runat="server" MaxLength="18" />
    <asp:RequiredFieldValidator ID="rfvValorFinal" runat="server" ControlToValidate="txtValorFinal" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="Label1" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvValorFinal" runat="server" ControlToValidate="txtValorFinal" ErrorMessage="Valor no válido" Display="Dynamic" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
