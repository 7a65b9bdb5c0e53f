<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarEscenario.aspx.vb" Inherits="ZalsaNex.EditarEscenario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarEscenario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta1" runat="server" Text="Configuración / Elementos SGR / Escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblRuta2" runat="server" Text="Configuración / Elementos SGR / Escenarios de TI" Visible="false" />
    <asp:Label ID="lblRuta3" runat="server" Text="Configuración / Elementos SGR / Escenarios de IT" Visible="false" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblMantenimientoEscenarios" runat="server" Text="Mantenimiento de escenarios" Visible="false" />
    <asp:Label ID="lblMantenimientoEscenariosAplicacion" runat="server" Text="Mantenimiento de escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblMantenimientoEscenariosTI" runat="server" Text="Mantenimiento de escenarios de TI" Visible="false" />
    <asp:Label ID="lblMantenimientoEscenariosIT" runat="server" Text="Mantenimiento de escenarios de IT" Visible="false" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblDescripcionEscenario" runat="server" Text="Escenario" /><br />
    <asp:TextBox ID="txtDescripcionEscenario" runat="server" MaxLength="200" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDescripcionEscenario" runat="server" ControlToValidate="txtDescripcionEscenario" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleEscenario" runat="server" Text="Detalle del escenario" /><br />
    <asp:TextBox ID="txtDetalleEscenario" runat="server" TextMode="MultiLine" MaxLength="2000" Rows="4" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDetalleEscenario" runat="server" ControlToValidate="txtDetalleEscenario" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDetalleObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDetalleEscenario" runat="server" ControlToValidate="txtDetalleEscenario" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblModelo" runat="server" Text="Modelo" /><br />
    <asp:DropDownList ID="drpModelo" runat="server" />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" />
    <asp:Button ID="btnAgregarEscenario" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroEscenario" runat="server" Text="Adicionar otro escenario" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
