<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMetPriorizacionCRiesgos.aspx.vb" Inherits="ZalsaNex.SeleccionarMetPriorizacionCRiesgos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMetPriorizacionCRiesgos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Priorizar las categorías de riesgo" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblPriorizarCategorias" runat="server" Text="Priorizar las categorías de riesgo" /></h2>
    <asp:Label ID="lblSeleccionMetodoPriorizacion" runat="server" Text="Seleccione el método de priorización" />
    <asp:RadioButtonList ID="rblMetodoPriorizacion" runat="server">
        <asp:ListItem Value="1" Text="Método Delphi" />
        <asp:ListItem Value="2" Text="Método Churchman-Ackoff" />
    </asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvSeleccionMetodo" runat="server" ControlToValidate="rblMetodoPriorizacion" Display="Dynamic" CssClass="error" Text="Seleccione un método" />
    <br />
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
</asp:Content>
