<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarOficina.aspx.vb" Inherits="ZalsaNex.EditarOficina" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarOficina" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdOficina" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAcciontratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMantenimientoOficina" runat="server" Text="Mantenimiento oficina" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Area" /></div>
    <div><asp:Label ID="lblNombreArea" runat="server" Text="Nombre area" /></div>
    <div><asp:Label ID="lblnombreOficina" runat="server" Text="Nombre oficina" /></div>
    <div><asp:TextBox ID="txtNombreOficina" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreOficina" runat="server" ControlToValidate="txtNombreOficina" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDescripcionOficina" runat="server" Text="Descripcion oficina" /></div>
    <div><asp:TextBox ID="txtDescripcionOficina" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescripcionOficina" runat="server" ControlToValidate="txtDescripcionOficina" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /></div>
    <div><asp:CustomValidator ID="cvDescripcionOficina" runat="server" ControlToValidate="txtDescripcionOficina" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidateEmptyText="false" /></div>
    <div><asp:Label ID="lblZona" runat="server" Text="Zona" /></div>
    <div><asp:DropDownList ID="drpZona" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvZona" runat="server" ControlToValidate="drpZona" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblCodigo" runat="server" Text="Código" /></div>
    <div><asp:TextBox ID="txtCodigo" runat="server" /></div>
    <div><asp:Button ID="btnAgregarOficina" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtraOficina" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
