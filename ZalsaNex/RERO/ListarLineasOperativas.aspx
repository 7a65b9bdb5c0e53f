<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarLineasOperativas.aspx.vb" Inherits="ZalsaNex.ListarLineasOperativas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarLineasOperativas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Líneas operativas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Líneas operativas" /><br />
    <asp:Label ID="lblListaLineasOperativas" runat="server" Text="Listado de líneas operativas" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblNoLineaOperativa" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaLineasOperativas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreLinea" HeaderText="Línea operativa" />
            <asp:BoundField DataField="descripcionLinea" HeaderText="Descripción" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idLineaOperativa") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idLineaOperativa") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" />
    <asp:Button ID="btnAgregar" runat="server" CausesValidation="false" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
