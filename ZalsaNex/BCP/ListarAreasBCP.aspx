<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAreasBCP.aspx.vb" Inherits="ZalsaNex.ListarAreasBCP" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAreasBCP" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblListadoAreas" runat="server" Text="Listado Areas" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" />
    <asp:Label ID="lblNoArea" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAreaOrganizacional" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="codigo" HeaderText="Código" />
                <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                <asp:BoundField DataField="descripcionArea" HeaderText="Descripción" />
                <asp:TemplateField HeaderText="Tipo"><ItemTemplate><asp:Label ID="lblInterna" runat="server" Text='<%# Eval("interna") %>' Visible="false" /><asp:Label ID="lblTipoArea" runat="server" /></ItemTemplate></asp:TemplateField>
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idArea") %>' Text="Editar" /></ItemTemplate></asp:TemplateField>
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idArea") %>' Text="Eliminar" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="nombre" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ValidationGroup="Buscar" ControlToValidate="rblCriterio" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Seleccion Criterio" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ValidationGroup="Buscar" ControlToValidate="txtCriterio" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="Busqueda" />
    <asp:Button ID="btnAgregarAreaorganizacional" runat="server" Text="Agregar Areaorganizacional" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar Datos" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
