<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="GuiasAutoaseguramiento.aspx.vb" Inherits="ZalsaNex.GuiasAutoaseguramiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cGuiasAutoaseguramiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionTodo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Oficinas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblGenerarGuias" runat="server" Text="Generar guías de autoaseguramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionOficinasMonitoreo" runat="server" Text="Seleccione las áreas y oficinas que participan en el monitoreo." /><br />
    <asp:Label ID="lblAreas" runat="server" Text="Área organizacional" /><asp:Label ID="Label1" runat="server" Text="*" CssClass="error" />
    <asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" /><br />
    <asp:Label ID="lblOficinas" runat="server" Text="Oficina" Visible="false" /><asp:Label ID="Label2" runat="server" Text="*" CssClass="error" />
    <asp:DropDownList ID="drpOficinas" runat="server" Visible="false" />
    <asp:Label ID="lblNoOficina" runat="server" Text="El área no tiene oficinas: la guía se genera para el área." Visible="false" />
    <asp:Label ID="lblAunNoOficinas" runat="server" Text="El área aún no tiene oficinas." Visible="false" CssClass="error" /><br />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <br />
    <asp:Label ID="lblSeleccionGenerarReporte" runat="server" Text="Seleccione las oficinas cuya guía desea generar." />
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
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnGenerarGuia" runat="server" Text="Generar guía" Visible="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
