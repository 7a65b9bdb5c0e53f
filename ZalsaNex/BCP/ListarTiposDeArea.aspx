<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarTiposDeArea.aspx.vb" Inherits="ZalsaNex.ListarTiposDeArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarTiposDeArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" />
    <asp:Label ID="lblNoTipoArea" runat="server" Visible="false" />
    <asp:GridView ID="gvListaTipoArea" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idTipoArea" HeaderText="Código" />
                <asp:BoundField DataField="descripcionTipoArea" HeaderText="Tipo de área" />
                <asp:BoundField DataField="detalleTipoArea" HeaderText="Detalle" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idTipoArea") %>' Text="Editar" /></ItemTemplate></asp:TemplateField>
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerrelacion" runat="server" CommandName="VERRELACION" CommandArgument='<%# Eval("idTipoArea") %>' Text="Áreas relacionadas" /></ItemTemplate></asp:TemplateField>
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
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnReporteRelacion" runat="server" Text="Reporte Relacion" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
