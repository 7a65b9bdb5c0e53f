<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarFactorImpactado.aspx.vb" Inherits="ZalsaNex.EditarFactorI" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarFactorImpactado" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdFactorI" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Factores impactados" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" /><br />
    <asp:Label ID="lblEditarFactorImpactado" runat="server" Text="Factor impactado" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMensExitoFactorI" runat="server" CssClass="exito" />
    <asp:Label ID="lblNombreFactorI" runat="server" Text="Nombre" />
    <br /><asp:TextBox ID="txtNombreFactorI" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvFactorI" runat="server" ControlToValidate="txtNombreFactorI" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:Label ID="lblValidacion" runat="server" Text="(obligatorio)" />
    <br />
    <asp:Button ID="btnAgregarFI" runat="server" Text="Guardar" />
    <asp:Button ID="btnAgregarOtro" runat="server" Text="Agregar otro" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolverFI" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
