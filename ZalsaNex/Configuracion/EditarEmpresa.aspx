<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarEmpresa.aspx.vb" Inherits="ZalsaNex.EditarEmpresa" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarEmpresa" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblEditarEmpresa" runat="server" Text="Empresa" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblMensaje" runat="server" Text="Guarde la empresa para agregar tipos y sectores." />
    <table>
        <tr><td><asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre:" /></td>
            <td><asp:TextBox ID="txtNombreEmpresa" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvNombreEmpresa" runat="server" ControlToValidate="txtNombreEmpresa" ErrorMessage="El nombre de la empresa es obligatorio." Text="*" />
                <asp:Label ID="lblValidacionNombre" runat="server" Text="" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcionEmpresa" runat="server" Text="Descripción:" /></td>
            <td><asp:TextBox ID="txtDescripcionEmpresa" runat="server" TextMode="MultiLine" MaxLength="500" Rows="3" Columns="50" />
                <asp:CustomValidator ID="cvDescripcionEmpresa" runat="server" ControlToValidate="txtDescripcionEmpresa" ErrorMessage="La descripción es demasiado larga." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblFechaC" runat="server" Text="Fecha de constitución:" /></td>
            <td><asp:TextBox ID="txtFechaC" runat="server" MaxLength="10" />
                <asp:CustomValidator ID="cvValidadorFecha" runat="server" ControlToValidate="txtFechaC" ErrorMessage="La fecha de constitución no es válida." Text="*" />
                <asp:Label ID="lblFormatoFecha" runat="server" Text="(dd/mm/aaaa)" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblDireccion" runat="server" Text="Dirección principal:" /></td>
            <td><asp:TextBox ID="txtDireccion" runat="server" MaxLength="100" /></td></tr>
        <tr><td><asp:Label ID="lblTelefono" runat="server" Text="Teléfono:" /></td>
            <td><asp:TextBox ID="txtTelefono" runat="server" MaxLength="50" /></td></tr>
        <tr><td>Logo:</td>
            <td><asp:FileUpload ID="fuLogo" runat="server" />
                <asp:Label ID="lblLogoActual" runat="server" />
                <asp:Button ID="btnCambiarLogo" runat="server" Text="Cambiar logo" CausesValidation="false" />
                <asp:Label ID="lblErrorArchivo" runat="server" CssClass="error" /></td></tr>
        <tr><td><asp:Label ID="lblCodigo" runat="server" Text="Código:" /></td>
            <td><asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" /></td></tr>
        <tr><td><asp:Label ID="lblTipoE" runat="server" Text="Tipo de empresa:" /></td>
            <td><asp:DropDownList ID="drpTipoE" runat="server" />
                <asp:RequiredFieldValidator ID="rvfTipoE" runat="server" ControlToValidate="drpTipoE" ErrorMessage="El tipo de empresa es obligatorio." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblSectorE" runat="server" Text="Sector económico:" /></td>
            <td><asp:DropDownList ID="drpSectorE" runat="server" />
                <asp:RequiredFieldValidator ID="rfvSectorE" runat="server" ControlToValidate="drpSectorE" ErrorMessage="El sector económico es obligatorio." Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblMetodo" runat="server" Text="Método de evaluación:" /></td>
            <td><asp:DropDownList ID="drpMetodo" runat="server" />
                <asp:RequiredFieldValidator ID="rfvMetodo" runat="server" ControlToValidate="drpMetodo" ErrorMessage="El método de evaluación es obligatorio." Text="*" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsEditarEmpresa" runat="server" CssClass="error" />
    <asp:Button ID="btnAdicionarTE" runat="server" Text="Agregar tipo de empresa" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnVerSE" runat="server" Text="Agregar sector económico" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
