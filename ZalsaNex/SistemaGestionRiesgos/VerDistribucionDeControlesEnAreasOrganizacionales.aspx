<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerDistribucionDeControlesEnAreasOrganizacionales.aspx.vb" Inherits="ZalsaNex.VerDistribucionDeControlesEnAreasOrganizacionales" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerDistribucionAreas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Distribución de controles en las áreas organizacionales" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.3" /></div>
    <div><asp:Label ID="lblDistribucionControlesEnAreas" runat="server" Text="Distribución de controles en las áreas organizacionales" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionUnEscenario" runat="server" Text="Seleccione un escenario" /></div>
    <div><asp:DropDownList ID="drpEscenarios" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblAreas" runat="server" Text="Áreas organizacionales del escenario" /></div>
    <div><asp:GridView ID="gvListaAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkArea" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarArea_CheckedChanged" />
                    <asp:Label ID="lblIdEscenarioArea" runat="server" Text='<%# Eval("idEscenarioArea") %>' Style="display:none" />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idArea" HeaderText="Identificador" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
            <asp:BoundField DataField="valorProteccion" HeaderText="Valor protección" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="idEstudioArea" Visible="false" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblNoControles" runat="server" Visible="false" CssClass="mensaje" Text="El área no tiene controles en el escenario." /></div>
    <div><asp:Label ID="lblControles" runat="server" Visible="false" Text="Controles del área en el escenario" /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkControl" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarControl_CheckedChanged" />
                    <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblControl" runat="server" Visible="false" Text="Control" /></div>
    <table id="tblControl" runat="server" visible="false">
        <tr><td><asp:Label ID="lblIdControl" runat="server" Text="Identificador" /></td><td><asp:TextBox ID="txtIdControl" runat="server" ReadOnly="true" /></td></tr>
        <tr><td><asp:Label ID="lblClaseControl" runat="server" Text="Clase" /></td><td><asp:TextBox ID="txtClaseControl" runat="server" ReadOnly="true" /></td></tr>
        <tr><td><asp:Label ID="lblTipoControl" runat="server" Text="Tipo" /></td><td><asp:TextBox ID="txtTipoControl" runat="server" ReadOnly="true" /></td></tr>
        <tr><td colspan="2"><asp:TextBox ID="txtDescripcionControl" runat="server" TextMode="MultiLine" Rows="2" ReadOnly="true" /></td></tr>
        <tr><td colspan="2"><asp:TextBox ID="txtDetalleControl" runat="server" TextMode="MultiLine" Rows="3" ReadOnly="true" /></td></tr>
    </table>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
