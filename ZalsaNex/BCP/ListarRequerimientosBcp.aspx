<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRequerimientosBcp.aspx.vb" Inherits="ZalsaNex.ListarRequerimientosBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRequerimientosBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" />
    <asp:Label ID="lblNoRequerimiento" runat="server" />
    <asp:GridView ID="gvListaRequerimientos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idRequerimientoBcp" HeaderText="Código" />
                <asp:BoundField DataField="descripcionRequerimiento" HeaderText="Requerimiento" />
                <asp:BoundField DataField="detalleRequerimiento" HeaderText="Detalle" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idRequerimientoBcp") %>' Text="Editar" /></ItemTemplate></asp:TemplateField>
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditarPeso" runat="server" CommandName="EDITAR PESO" CommandArgument='<%# Eval("idRequerimientoBcp") %>' Text="Pesos" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ValidationGroup="Buscar" ControlToValidate="rblCriterio" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Seleccion Criterio" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ValidationGroup="Buscar" ControlToValidate="txtCriterio" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="Busqueda" />
    <asp:Button ID="btnEditarPesos" runat="server" Text="Editar Pesos" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar Datos" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
