<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarVulnerabilidadRERO.aspx.vb" Inherits="ZalsaNex.EditarVulnerabilidadRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarVulnerabilidadRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Vulnerabilidades" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblEditarVulnerabilidades" runat="server" Text="Nueva vulnerabilidad" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDescripcionVulnerabilidad" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtDescripcionVulnerabilidad" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcionVulnerabilidad" runat="server" ControlToValidate="txtDescripcionVulnerabilidad" ErrorMessage="Escriba el nombre de la vulnerabilidad." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleVulnerabilidad" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDetalleVulnerabilidad" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:CustomValidator ID="cvDetalleVulnerabilidad" runat="server" ControlToValidate="txtDetalleVulnerabilidad" Display="Dynamic" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="50" /><br />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
