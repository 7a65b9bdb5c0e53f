<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAreaBCP.aspx.vb" Inherits="ZalsaNex.EditarAreaBCP" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAreaBCP" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <table>
        <tr><td><asp:Label ID="lblIdArea" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblIdZona" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblRuta" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td></tr>
        <tr><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPaso" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblMantenimientoAreas" runat="server" Text="Mantenimiento Areas" /></td></tr>
        <tr><td><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblExito" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblTipoArea" runat="server" Text="Tipo Area" /></td></tr>
        <tr><td><asp:RadioButtonList ID="rblTipoArea" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="True" Text="Interna" /><asp:ListItem Value="False" Text="Externa" /></asp:RadioButtonList></td></tr>
        <tr><td><asp:Label ID="lblTipoAreaNombre" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:RequiredFieldValidator ID="rfvTipoArea" runat="server" ControlToValidate="rblTipoArea" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblSeleccionTipoArea" runat="server" Text="Seleccion Tipo Area" /></td></tr>
        <tr><td><asp:Label ID="lblnombreArea" runat="server" Text="nombre Area" /></td></tr>
        <tr><td><asp:TextBox ID="txtNombreArea" runat="server" /></td></tr>
        <tr><td><asp:RequiredFieldValidator ID="rfvNombreArea" runat="server" ControlToValidate="txtNombreArea" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblNombreObligatorio" runat="server" Text="(*) Campo obligatorio" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcionArea" runat="server" Text="Descripcion Area" /></td></tr>
        <tr><td><asp:TextBox ID="txtDescripcionArea" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" /></td></tr>
        <tr><td><asp:RequiredFieldValidator ID="rfvDescripcionArea" runat="server" ControlToValidate="txtDescripcionArea" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
        <tr><td><asp:CustomValidator ID="cvDescripcionArea" runat="server" ControlToValidate="txtDescripcionArea" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblCodigo" runat="server" Text="Codigo" /></td></tr>
        <tr><td><asp:TextBox ID="txtCodigo" runat="server" /></td></tr>
        <tr><td><asp:RequiredFieldValidator ID="rfvCodigo" runat="server" ControlToValidate="txtCodigo" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
        <tr id="trSeleccion" runat="server">
            <td><asp:Label ID="lblSeleccionTieneOficinas" runat="server" Text="Seleccion Tiene Oficinas" /></td>
            <td><asp:RadioButtonList ID="rblTieneOficinas" runat="server" RepeatDirection="Horizontal" AutoPostBack="true"><asp:ListItem Value="True" Text="Sí" /><asp:ListItem Value="False" Text="No" /></asp:RadioButtonList></td>
            <td><asp:Label ID="lblTieneOficina" runat="server" Visible="false" Text="Tiene Oficina" /></td>
            <td><asp:Label ID="lblTieneOficinas" runat="server" /></td>
            <td><asp:RequiredFieldValidator ID="rfvSeleccionTieneOficina" runat="server" ControlToValidate="rblTieneOficinas" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td>
        </tr>
        <tr id="trZona" runat="server" visible="false">
            <td><asp:Label ID="lblZona" runat="server" Text="Zona" /></td>
            <td><asp:DropDownList ID="drpZona" runat="server" /></td>
            <td><asp:RequiredFieldValidator ID="rfvSeleccionZona" runat="server" Enabled="false" ControlToValidate="drpZona" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td>
        </tr>
        <tr><td><asp:Button ID="btnAgregarArea" runat="server" Text="Agregar Area" /></td></tr>
        <tr><td><asp:Button ID="btnAdicionarOtraArea" runat="server" CausesValidation="false" Visible="false" Text="Adicionar Otra Area" /></td></tr>
        <tr><td><asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" /></td></tr>
        <tr><td><asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" /></td></tr>
    </table>
</asp:Content>
