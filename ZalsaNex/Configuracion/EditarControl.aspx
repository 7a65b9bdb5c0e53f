<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarControl.aspx.vb" Inherits="ZalsaNex.EditarControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdControl" runat="server" Style="display:none" />
    <asp:Label ID="lblFecha" runat="server" Visible="false" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblPasoCuatroUno" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblTratamientoAControl" runat="server" Visible="false" />
    <asp:Label ID="lblMejoramientoAControl" runat="server" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEditarControl" runat="server" Text="Mantenimiento de controles" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblControl" runat="server" Text="Control" /><br />
    <asp:TextBox ID="txtControl" runat="server" MaxLength="200" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtControl" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcionControl" runat="server" ControlToValidate="txtControl" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDescripcion" runat="server" Text="" />
    <asp:Label ID="lblDetalleControl" runat="server" Text="Detalle del control" /><br />
    <asp:TextBox ID="txtDetalleControl" runat="server" TextMode="MultiLine" MaxLength="2000" Rows="4" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDetalleControl" runat="server" ControlToValidate="txtDetalleControl" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDetalleObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDetalleControl" runat="server" ControlToValidate="txtDetalleControl" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="" />
    <asp:Label ID="lblTipoControl" runat="server" Text="Tipo de control" /><br />
    <asp:DropDownList ID="drpTipoControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvTipoControl" runat="server" ControlToValidate="drpTipoControl" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblTipoControlObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblClaseControl" runat="server" Text="Clase de control" /><br />
    <asp:DropDownList ID="drpClaseControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvClaseControl" runat="server" ControlToValidate="drpClaseControl" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblClasControl" runat="server" Text="*" /><br />
    <asp:Label ID="lblEfectividad" runat="server" Text="Efectividad" /><br />
    <asp:DropDownList ID="drpEfectividadControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvEfectividadControl" runat="server" ControlToValidate="drpEfectividadControl" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblEfectividadObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroControl" runat="server" Text="Adicionar otro control" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
    <asp:Button ID="btnRegresar" runat="server" Text="Regresar" CausesValidation="false" />
    <asp:Button ID="btnRetornar" runat="server" Text="Retornar" CausesValidation="false" />
</asp:Content>
