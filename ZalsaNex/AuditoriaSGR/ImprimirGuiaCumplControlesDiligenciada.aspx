<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ImprimirGuiaCumplControlesDiligenciada.aspx.vb" Inherits="ZalsaNex.ImprimirGuiaCumplControlesDiligenciada" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cImprimirGuiaCumplControlesDiligenciada" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de controles / Imprimir guías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio:" />
    <asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Imprimir guías de cumplimiento de controles diligenciadas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Text="Marque las oficinas cuyas guías desea imprimir" />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idEstudioOficinaAuditoria">
        <Columns>
            <asp:TemplateField>
                <HeaderTemplate>
                    <asp:CheckBox ID="chkTodo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" />
                </HeaderTemplate>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccion" runat="server" />
                    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Text='<%# Eval("idEstudioOficinaAuditoria") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioOficina" runat="server" Text='<%# Eval("idEstudioOficinaAuditoria") %>' Style="display:none" />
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
