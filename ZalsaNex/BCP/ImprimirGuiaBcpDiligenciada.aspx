<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ImprimirGuiaBcpDiligenciada.aspx.vb" Inherits="ZalsaNex.ImprimirGuiaBcpDiligenciada" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cImprimirGuiaBcpDiligenciada" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblGenerarGuias" runat="server" Text="Generar Guias" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Text="Seleccion Generar Reporte" />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:TemplateField><HeaderTemplate><asp:CheckBox ID="chkTodo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" Text="Imprimir" /></HeaderTemplate><ItemTemplate><asp:CheckBox ID="chkSeleccion" runat="server" /><asp:Label ID="lblIdOficina" runat="server" Text='<%# Eval("idOficina") %>' Style="display:none" /><asp:Label ID="lblSeleccionImprimir" runat="server" Text='<%# Eval("seleccionImprimir") %>' Style="display:none" /><asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:BoundField DataField="idOficina" HeaderText="Id oficina" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGenerarGuia" runat="server" Visible="false" Text="Generar Guia" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
