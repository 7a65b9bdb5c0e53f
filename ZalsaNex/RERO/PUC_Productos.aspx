<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="puc.productos.aspx.vb" Inherits="ZalsaNex.PUC_Productos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPUC_Productos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblValorPerdidaNeta" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Cuentas PUC y productos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Registro de evento de riesgo operativo" /><br />
    <asp:Label ID="lblCuentasPUC_ProductoServicio" runat="server" Text="Cuentas PUC y productos o servicios afectados" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblEventoOperativo" runat="server" Text="" /><br />
    <asp:Label ID="lblSeleccionCuentasPUC" runat="server" Text="Seleccione las cuentas PUC afectadas y su valor." /><br />
    <asp:Label ID="lblCuentasPUC" runat="server" Text="Cuentas PUC" /><br />
    <asp:GridView ID="gvCuentasPUC" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkCuentaPUC" runat="server" /><asp:Label ID="lblIdEventoCuentaPUC" runat="server" Text='<%# Eval("idCuentaEventoOperativo") %>' Visible="false" /><asp:Label ID="lblIdCuentaPuc" runat="server" Text='<%# Eval("idCuentaPuc") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="codigoCuenta" HeaderText="Cuenta" />
            <asp:BoundField DataField="nombreCuenta" HeaderText="Nombre" />
            <asp:TemplateField HeaderText="Valor"><ItemTemplate><asp:TextBox ID="txtValorCuentaPUC" runat="server" Text='<%# Eval("valor") %>' /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblTotalPerdidaNeta" runat="server" Text="" /><br />
    <asp:Label ID="lblSeleccionProductoServicio" runat="server" Text="Seleccione los productos o servicios afectados." /><br />
    <asp:Label ID="lblProductoServicio" runat="server" Text="Productos y servicios" /><br />
    <asp:GridView ID="gvProductoServicio" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkProductoServicio" runat="server" /><asp:Label ID="lblIdEventoProductoServicio" runat="server" Text='<%# Eval("idEventoProductoServicio") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idProductoServicio" HeaderText="Id" />
            <asp:BoundField DataField="nombreProducto" HeaderText="Producto o servicio" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
