<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarModeloRiesgo.aspx.vb" Inherits="ZalsaNex.EditarModeloRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarModeloRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdModRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Modelos de riesgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" /><br />
    <asp:Label ID="lblMantenimientoModRiesgo" runat="server" Text="Modelo de riesgo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblNombreModelo" runat="server" Text="Nombre" />
    <br /><asp:TextBox ID="txtNombreModelo" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvNombreModelo" runat="server" ControlToValidate="txtNombreModelo" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:Label ID="lblDescripcionModelo" runat="server" Text="Descripción" />
    <br /><asp:TextBox ID="txtDescripcionModelo" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvDescripcionModelo" runat="server" ControlToValidate="txtDescripcionModelo" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:CustomValidator ID="cvDescripcionModelo" runat="server" ControlToValidate="txtDescripcionModelo" Display="Dynamic" />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" />
    <br /><asp:TextBox ID="txtCodigo" runat="server" MaxLength="200" />
    <br />
    <asp:Button ID="btnAgregarModelo" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroModelo" runat="server" Text="Adicionar otro modelo" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
