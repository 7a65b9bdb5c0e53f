<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ImprimirGuiaCumplNormasDiligenciada.aspx.vb" Inherits="ZalsaNex.ImprimirGuiaCumplNormasDiligenciada" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cImprimirGuiaCumplNormasDiligenciada" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de normas / Imprimir guías diligenciadas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guías de cumplimiento de normas diligenciadas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Text="Marque las oficinas cuyas guías desea imprimir" />
    <asp:GridView ID="gvAreasYOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idOficinaAuditoria">
        <Columns>
            <asp:TemplateField>
                <HeaderTemplate>
                    <asp:CheckBox ID="chkTodo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" />
                </HeaderTemplate>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccion" runat="server" />
                    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Text='<%# Eval("idOficinaAuditoria") %>' Style="display:none" />
                    <asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" />
                    <asp:Label ID="lblSeleccionImprimir" runat="server" Text='<%# Eval("seleccionImprimir") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="idOficina" HeaderText="Código oficina" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGenerarGuia" runat="server" Text="Imprimir guías" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
