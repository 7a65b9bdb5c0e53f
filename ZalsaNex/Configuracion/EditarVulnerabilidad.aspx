<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarVulnerabilidad.aspx.vb" Inherits="ZalsaNex.EditarVulnerabilidad" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarVulnerabilidad" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdVulnerabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Vulnerabilidades" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" /><br />
    <asp:Label ID="lblEditarVulnerabilidades" runat="server" Text="Vulnerabilidad" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblDescripcionVulnerabilidad" runat="server" Text="Descripción" />
    <br /><asp:TextBox ID="txtDescripcionVulnerabilidad" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvDescripcionVulnerabilidad" runat="server" ControlToValidate="txtDescripcionVulnerabilidad" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="(obligatorio)" />
    <asp:Label ID="lblDetalleVulnerabilidad" runat="server" Text="Detalle" />
    <br /><asp:TextBox ID="txtDetalleVulnerabilidad" runat="server" MaxLength="200" />
    <asp:CustomValidator ID="cvDetalleVulnerabilidad" runat="server" ControlToValidate="txtDetalleVulnerabilidad" Display="Dynamic" />
    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtDetalleVulnerabilidad" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" />
    <br /><asp:TextBox ID="txtCodigo" runat="server" MaxLength="200" />
    <br />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtraVulnerabilidad" runat="server" Text="Adicionar otra vulnerabilidad" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
