<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarOficinasRERO.aspx.vb" Inherits="ZalsaNex.ListarOficinasRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarOficinasRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Códigos para carga masiva &gt; Áreas &gt; Oficinas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Oficinas" /><br />
    <asp:Label ID="lblListadoOficinas" runat="server" Text="Listado de oficinas" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblArea" runat="server" Text="Área:" /><br />
    <asp:Label ID="lblNombreArea" runat="server" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblNoOficina" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaOficina" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:BoundField DataField="descripcionOficina" HeaderText="Descripción" />
            <asp:BoundField DataField="nombreZona" HeaderText="Zona" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="nombre" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Escriba el texto a buscar." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="*" /><br />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
