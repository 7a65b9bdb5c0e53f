<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAmenazaRERO.aspx.vb" Inherits="ZalsaNex.EditarAmenazaRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAmenazaRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Amenazas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblMantenimientoAmenaza" runat="server" Text="Nueva amenaza" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDescripcionAmenaza" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtDescripcionAmenaza" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcionAmenaza" runat="server" ControlToValidate="txtDescripcionAmenaza" ErrorMessage="Escriba el nombre de la amenaza." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleAmenaza" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDetalleAmenaza" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleAmenaza" runat="server" ControlToValidate="txtDetalleAmenaza" ErrorMessage="Escriba la descripción de la amenaza." Display="Dynamic" />
    <asp:CustomValidator ID="cvDetalleAmenaza" runat="server" ControlToValidate="txtDetalleAmenaza" Display="Dynamic" /><br />
    <asp:Label ID="lblEvento" runat="server" Text="Amenaza de evento operativo" /><br />
    <asp:RadioButtonList ID="rblEvento" runat="server" Enabled="false" RepeatDirection="Horizontal"><asp:ListItem Value="True" Text="Sí" Selected="True" /><asp:ListItem Value="False" Text="No" /></asp:RadioButtonList>
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="50" /><br />
    <asp:Button ID="btnAgregarAmenaza" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
