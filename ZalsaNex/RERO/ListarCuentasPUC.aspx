<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarCuentasPUC.aspx.vb" Inherits="ZalsaNex.ListarCuentasPUC" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarCuentasPUC" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Cuentas PUC" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Cuentas PUC" /><br />
    <asp:Label ID="lblListadoControles" runat="server" Text="Listado de cuentas PUC" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblNoCuenta" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaCuentas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="codigoCuenta" HeaderText="Cuenta" />
            <asp:BoundField DataField="nombreCuenta" HeaderText="Nombre" />
            <asp:BoundField DataField="codigo" HeaderText="Código de carga" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idCuentaPuc") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idCuentaPuc") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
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
    <asp:Button ID="btnAgregarCuenta" runat="server" CausesValidation="false" Text="Agregar" />
    <asp:Button ID="btnCargarDatos" runat="server" CausesValidation="false" Text="Cargar datos" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
