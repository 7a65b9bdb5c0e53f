<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarCargo.aspx.vb" Inherits="ZalsaNex.EditarCargo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarCargo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdCargo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAreaControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMantenimientoCargo" runat="server" Text="Mantenimiento cargo" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Area" /></div>
    <div><asp:DropDownList ID="drpArea" runat="server" /></div>
    <div><asp:Label ID="lblNombreArea" runat="server" Text="Nombre area" /></div>
    <div><asp:RequiredFieldValidator ID="rfvArea" runat="server" ControlToValidate="drpArea" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionArea" runat="server" Text="Seleccion area" /></div>
    <div><asp:Label ID="lblnombreCargo" runat="server" Text="Nombre cargo" /></div>
    <div><asp:TextBox ID="txtNombreCargo" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreCargo" runat="server" ControlToValidate="txtNombreCargo" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDescripcionCargo" runat="server" Text="Descripcion cargo" /></div>
    <div><asp:TextBox ID="txtDescripcionCargo" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:CustomValidator ID="cvDescripcionCargo" runat="server" ControlToValidate="txtDescripcionCargo" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidateEmptyText="false" /></div>
    <div><asp:Label ID="lblCodigo" runat="server" Text="Código" /></div>
    <div><asp:TextBox ID="txtCodigo" runat="server" /></div>
    <div><asp:Button ID="btnAgregarCargo" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtroCargo" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
