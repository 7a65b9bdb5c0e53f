<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarLineaOperativa.aspx.vb" Inherits="ZalsaNex.EditarLineaOperativa" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarLineaOperativa" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdLineaOperativa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Líneas operativas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Línea operativa" /><br />
    <asp:Label ID="lblMantenimientoLinea" runat="server" Text="Datos de la línea operativa" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblNombre" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtNombre" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvNombre" runat="server" ControlToValidate="txtNombre" ErrorMessage="Escriba el nombre de la línea operativa." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDescripcion" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDescripcion" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" ErrorMessage="Escriba la descripción de la línea operativa." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcion" runat="server" ControlToValidate="txtDescripcion" Display="Dynamic" />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Visible="false" CausesValidation="false" Text="Adicionar otra" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
