<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarArea.aspx.vb" Inherits="ZalsaNex.EditarArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdZona" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMantenimientoAreas" runat="server" Text="Área organizacional" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblTipoArea" runat="server" Text="Tipo area" /></div>
    <div><asp:RadioButtonList ID="rblTipoArea" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="True" Text="Interna" /><asp:ListItem Value="False" Text="Externa" /></asp:RadioButtonList></div>
    <div><asp:Label ID="lblTipoAreaNombre" runat="server" Text="" Visible="false" /></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoArea" runat="server" ControlToValidate="rblTipoArea" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionTipoArea" runat="server" Text="Seleccione si el área es interna o externa." /></div>
    <div><asp:Label ID="lblnombreArea" runat="server" Text="Nombre area" /></div>
    <div><asp:TextBox ID="txtNombreArea" runat="server" MaxLength="200" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreArea" runat="server" ControlToValidate="txtNombreArea" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDescripcionArea" runat="server" Text="Descripcion area" /></div>
    <div><asp:TextBox ID="txtDescripcionArea" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescripcionArea" runat="server" ControlToValidate="txtDescripcionArea" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:CustomValidator ID="cvDescripcionArea" runat="server" ControlToValidate="txtDescripcionArea" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidateEmptyText="false" /></div>
    <table><tr id="trSeleccion" runat="server"><td>
        <asp:Label ID="lblSeleccionTieneOficinas" runat="server" Text="¿El área tiene oficinas?" />
        <asp:RadioButtonList ID="rblTieneOficinas" runat="server" RepeatDirection="Horizontal" AutoPostBack="true"><asp:ListItem Value="True" Text="Sí" /><asp:ListItem Value="False" Text="No" /></asp:RadioButtonList>
        <asp:Label ID="lblTieneOficina" runat="server" Text="El área tiene oficinas" Visible="false" />
        <asp:Label ID="lblTieneOficinas" runat="server" Text="" Style="display:none" />
        <asp:RequiredFieldValidator ID="rfvSeleccionTieneOficina" runat="server" ControlToValidate="rblTieneOficinas" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" />
    </td></tr></table>
    <table><tr id="trZona" runat="server"><td>
        <asp:Label ID="lblZona" runat="server" Text="Zona" />
        <asp:DropDownList ID="drpZona" runat="server" />
        <asp:RequiredFieldValidator ID="rfvSeleccionZona" runat="server" ControlToValidate="drpZona" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" />
    </td></tr></table>
    <div><asp:Label ID="lblCodigo" runat="server" Text="Código" /></div>
    <div><asp:TextBox ID="txtCodigo" runat="server" /></div>
    <div><asp:Button ID="btnAgregarArea" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtraArea" runat="server" Text="Adicionar otra" CausesValidation="false" Visible="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" Visible="false" /></div>
</asp:Content>
