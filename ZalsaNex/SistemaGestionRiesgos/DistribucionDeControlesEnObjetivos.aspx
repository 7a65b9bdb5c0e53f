<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DistribucionDeControlesEnObjetivos.aspx.vb" Inherits="ZalsaNex.DistribucionDeControlesEnObjetivos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDistribucionObjetivos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Distribución de controles en los objetivos de control" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.4" /></div>
    <div><asp:Label ID="lblDistribucionControlesEnObjetivos" runat="server" Text="Distribución de controles en los objetivos de control" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionUnEscenario" runat="server" Text="Seleccione un escenario" /></div>
    <div><asp:DropDownList ID="drpEscenarios" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblObjetivos" runat="server" Text="Objetivos de control del escenario" /></div>
    <div><asp:GridView ID="gvListaobjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkObjetivo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarObjetivo_CheckedChanged" />
                    <asp:Label ID="lblIdEscenarioObjetivoEstudio" runat="server" Text='<%# Eval("idEscenarioObjetivoEstudio") %>' Style="display:none" />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idObjetivo" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
            <asp:BoundField DataField="valorProteccion" HeaderText="Valor protección" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="idEscenarioObjetivo" Visible="false" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblNoControles" runat="server" Visible="false" CssClass="mensaje" Text="El objetivo de control no tiene controles en el escenario." /></div>
    <div><asp:Label ID="lblControles" runat="server" Visible="false" Text="Controles del objetivo de control en el escenario" /></div>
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
    <div><asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Objetivos de control por escenarios (detalle)" />
        <asp:ListItem Value="2" Text="Controles que satisfacen los objetivos de control" />
    </asp:DropDownList>
        <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
