<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAmenaza.aspx.vb" Inherits="ZalsaNex.EditarAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblFecha" runat="server" Visible="false" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración / Elementos SGR / Amenazas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <asp:Label ID="lblMantenimientoAmenaza" runat="server" Text="Mantenimiento de amenazas" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblDescripcionAmenaza" runat="server" Text="Descripción de la amenaza" /><br />
    <asp:TextBox ID="txtDescripcionAmenaza" runat="server" MaxLength="200" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDescripcionAmenaza" runat="server" ControlToValidate="txtDescripcionAmenaza" ErrorMessage="La descripción de la amenaza es obligatoria" Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleAmenaza" runat="server" Text="Detalle de la amenaza" /><br />
    <asp:TextBox ID="txtDetalleAmenaza" runat="server" TextMode="MultiLine" MaxLength="2000" Rows="4" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDetalleAmenaza" runat="server" ControlToValidate="txtDetalleAmenaza" ErrorMessage="El detalle de la amenaza es obligatorio" Display="Dynamic" />
    <asp:CustomValidator ID="cvDetalleAmenaza" runat="server" ControlToValidate="txtDetalleAmenaza" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblEvento" runat="server" Text="¿Es evento de riesgo operativo?" /><br />
    <asp:RadioButtonList ID="rblEvento" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="1" Text="Sí" /><asp:ListItem Value="0" Text="No" Selected="True" /></asp:RadioButtonList>
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" />
    <asp:Button ID="btnAgregarAmenaza" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtraAmenaza" runat="server" Text="Adicionar otra amenaza" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
