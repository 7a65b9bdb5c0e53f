<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="GenerarGuiaCumpNormasSGR.aspx.vb" Inherits="ZalsaNex.GenerarGuiaCumpNormasSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cGenerarGuiaCumpNormasSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de normas / Generar guías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblGenerarGuias" runat="server" Text="Generar guías de cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionOficinas" runat="server" Text="Elija las áreas y oficinas a auditar" />
    <table>
        <tr><td><asp:Label ID="lblAreas" runat="server" Text="Área" /><asp:Label ID="lblAsterisco" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblOficinas" runat="server" Text="Oficina" Visible="false" /><asp:Label ID="lblAsteriescoDos" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpOficinas" runat="server" Visible="false" />
                <asp:Label ID="lblNoOficina" runat="server" Visible="false" Text="El área no tiene oficinas: se audita el área." />
                <asp:Label ID="lblAunNoOficinas" runat="server" Visible="false" Text="El área aún no tiene oficinas." /></td></tr>
    </table>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <br /><asp:Label ID="lblSeleccionGenerarReporte" runat="server" Visible="false" Text="Marque las oficinas cuyas guías desea imprimir" />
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
    <asp:Button ID="btnGenerarGuia" runat="server" Text="Generar guías" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
