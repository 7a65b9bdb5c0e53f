<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarVulnerabilidadesRERO.aspx.vb" Inherits="ZalsaNex.ListarVulnerabilidadesRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarVulnerabilidadesRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Códigos para carga masiva &gt; Vulnerabilidades" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Vulnerabilidades" /><br />
    <asp:Label ID="lblVulnerabilidades" runat="server" Text="Listado de vulnerabilidades" /><br />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblNoVulnerabilidad" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaVulnerabilidad" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Vulnerabilidad" />
            <asp:BoundField DataField="detalleVulnerabilidad" HeaderText="Descripción" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Escriba el texto a buscar." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="*" /><br />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
