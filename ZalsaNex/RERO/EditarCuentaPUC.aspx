<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCuentaPUC.aspx.vb" Inherits="ZalsaNex.EditarCuentaPUC" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCuentaPUC" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCuentaPuc" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Cuentas PUC" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreE" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Cuenta PUC" /><br />
    <asp:Label ID="lblEditarCuenta" runat="server" Text="Datos de la cuenta" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Número de cuenta" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:RequiredFieldValidator ID="rfvCodigo" runat="server" ControlToValidate="txtCodigo" ErrorMessage="Escriba el número de la cuenta." Display="Dynamic" />
    <asp:Label ID="lblCodigoObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblnombreCuenta" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtNombreCuenta" runat="server" />
    <asp:RequiredFieldValidator ID="rfvNombreCuenta" runat="server" ControlToValidate="txtNombreCuenta" ErrorMessage="Escriba el nombre de la cuenta." Display="Dynamic" />
    <asp:Label ID="lblCodigoCarga" runat="server" Text="Código de carga" /><br />
    <asp:TextBox ID="txtCodigoCarga" runat="server" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" CausesValidation="false" Text="Modificar" />
    <asp:Button ID="btnAdicionarOtraCuenta" runat="server" CausesValidation="false" Text="Adicionar otra" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
