<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarObjetivoControl.aspx.vb" Inherits="ZalsaNex.EditarObjetivoControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarObjetivoControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdObjetivo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEditarObjControl" runat="server" Text="Mantenimiento de objetivos de control" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblObjetivo" runat="server" Text="Objetivo de control" /><br />
    <asp:TextBox ID="txtObjetivo" runat="server" MaxLength="200" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtObjetivo" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleObjetivo" runat="server" Text="Detalle del objetivo" /><br />
    <asp:TextBox ID="txtDetalleObjetivo" runat="server" TextMode="MultiLine" MaxLength="2000" Rows="4" Width="400" />
    <asp:RequiredFieldValidator ID="rfvDetalleObjetivo" runat="server" ControlToValidate="txtDetalleObjetivo" ErrorMessage="Campo obligatorio" Display="Dynamic" />
    <asp:CustomValidator ID="cvDetalleObjetivo" runat="server" ControlToValidate="txtDetalleObjetivo" ErrorMessage="Texto demasiado largo" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="" />
    <asp:Label ID="lblModelo" runat="server" Text="Modelo" /><br />
    <asp:DropDownList ID="drpModelo" runat="server" />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" />
    <asp:Button ID="btnAdicionarOtroObjetivo" runat="server" Text="Adicionar otro objetivo" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
