<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="GenerarGuiasCumplimiento.aspx.vb" Inherits="ZalsaNex.GenerarGuiasCumplimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cGenerarGuiasCumplimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionOficinasMonitoreo" runat="server" Text="Seleccion Oficinas Monitoreo" />
    <asp:Label ID="lblAreas" runat="server" Text="Areas" />
    <asp:Label ID="lblAsterisco1" runat="server" Text="Asterisco1" />
    <asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblOficinas" runat="server" Visible="false" Text="Oficinas" />
    <asp:Label ID="lblAsterisco2" runat="server" Text="Asterisco2" />
    <asp:DropDownList ID="drpOficinas" runat="server" Visible="false" />
    <asp:Label ID="lblNoOficina" runat="server" Visible="false" Text="No Oficina" />
    <asp:Label ID="lblAunNoOficinas" runat="server" Visible="false" Text="Aun No Oficinas" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Visible="false" Text="Seleccion Generar Reporte" />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:TemplateField><HeaderTemplate><asp:CheckBox ID="chkTodo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" Text="Imprimir" /></HeaderTemplate><ItemTemplate><asp:CheckBox ID="chkSeleccion" runat="server" /><asp:Label ID="lblIdOficina" runat="server" Text='<%# Eval("idOficina") %>' Style="display:none" /><asp:Label ID="lblSeleccionImprimir" runat="server" Text='<%# Eval("seleccionImprimir") %>' Style="display:none" /><asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
                <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
                <asp:BoundField DataField="idOficina" HeaderText="Id oficina" />
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnGenerarGuia" runat="server" Visible="false" Text="Generar Guia" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
