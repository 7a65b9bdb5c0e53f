<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ImprimirGuiaDiligenciada.aspx.vb" Inherits="ZalsaNex.ImprimirGuiaDiligenciada" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cImprimirGuiaDiligenciada" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Imprimir guías diligenciadas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblGenerarGuias" runat="server" Text="Imprimir las guías diligenciadas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Text="Seleccione las oficinas cuya guía diligenciada desea imprimir." />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" Visible="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idArea" HeaderText="Código área" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
            <asp:BoundField DataField="idOficina" HeaderText="Código oficina" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:TemplateField>
                <HeaderTemplate>
                    <asp:CheckBox ID="chkTodo" runat="server" Text="Todas" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" />
                </HeaderTemplate>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccion" runat="server" />
                    <asp:Label ID="lblIdEstudioOficina" runat="server" Text='<%# Eval("idEstudioOficina") %>' Style="display:none" />
                    <asp:Label ID="lblSeleccionImprimir" runat="server" Text='<%# Eval("seleccionImprimir") %>' Style="display:none" />
                    <asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGenerarGuia" runat="server" Text="Imprimir guías" Visible="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
