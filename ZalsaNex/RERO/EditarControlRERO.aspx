<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarControlRERO.aspx.vb" Inherits="ZalsaNex.EditarControlRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarControlRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Controles" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreE" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblEditarControl" runat="server" Text="Nuevo control" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Text="" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblControl" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtControl" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtControl" ErrorMessage="Escriba el nombre del control." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcionControl" runat="server" ControlToValidate="txtControl" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDescripcion" runat="server" Text="" /><br />
    <asp:Label ID="lblDetalleControl" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDetalleControl" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleControl" runat="server" ControlToValidate="txtDetalleControl" ErrorMessage="Escriba la descripción del control." Display="Dynamic" />
    <asp:Label ID="lblDetalleObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDetalleControl" runat="server" ControlToValidate="txtDetalleControl" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="" /><br />
    <asp:Label ID="lblTipoControl" runat="server" Text="Tipo de control" /><br />
    <asp:DropDownList ID="drpTipoControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvTipoControl" runat="server" ControlToValidate="drpTipoControl" ErrorMessage="Seleccione el tipo de control." Display="Dynamic" />
    <asp:Label ID="lblTipoControlObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblClaseControl" runat="server" Text="Clase de control" /><br />
    <asp:DropDownList ID="drpClaseControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvClaseControl" runat="server" ControlToValidate="drpClaseControl" ErrorMessage="Seleccione la clase de control." Display="Dynamic" />
    <asp:Label ID="lblClasControl" runat="server" Text="*" /><br />
    <asp:Label ID="lblEfectividad" runat="server" Text="Efectividad" /><br />
    <asp:DropDownList ID="drpEfectividadControl" runat="server" />
    <asp:RequiredFieldValidator ID="rfvEfectividadControl" runat="server" ControlToValidate="drpEfectividadControl" ErrorMessage="Seleccione la efectividad del control." Display="Dynamic" />
    <asp:Label ID="lblEfectividadObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="50" /><br />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
