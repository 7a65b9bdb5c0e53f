<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HistoricoMonitoreo.aspx.vb" Inherits="ZalsaNex.HistoricoMonitoreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cHistoricoMonitoreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Históricos de monitoreos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblHistoricoMonitoreo" runat="server" Text="Histórico de monitoreos" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccion" runat="server" Text="Ver el histórico por" />
    <asp:RadioButtonList ID="rblElemento" runat="server" AutoPostBack="true" RepeatDirection="Horizontal">
        <asp:ListItem Value="areas" Text="Áreas organizacionales" />
        <asp:ListItem Value="escenarios" Text="Escenarios" />
        <asp:ListItem Value="categorias" Text="Categorías de riesgo" />
    </asp:RadioButtonList>
    <table>
        <tr id="trAreas" runat="server">
            <td>
                <asp:Label ID="lblAreas" runat="server" Text="Áreas organizacionales" />
                <asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkArea" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarArea_CheckedChanged" />
                                <asp:Label ID="lblIdEstudioArea" runat="server" Text='<%# Eval("idEstudioArea") %>' Style="display:none" />
                                <asp:Label ID="lblTieneOficinas" runat="server" Text='<%# Eval("tieneOficinas") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idArea" HeaderText="Código" />
                        <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:LinkButton ID="lnkVerOficinas" runat="server" Visible="false" Text="Ver oficinas" CommandName="VER_OFICINAS" CommandArgument='<%# Eval("idArea") %>' />
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trEscenarios" runat="server" visible="false">
            <td>
                <asp:Label ID="lblEscenarios" runat="server" Text="Escenarios" />
                <asp:GridView ID="gvEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkEscenario" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarEscenario_CheckedChanged" />
                                <asp:Label ID="lblIdEstudioEscenario" runat="server" Text='<%# Eval("idEstudioEscenario") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idEscenario" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trCategorias" runat="server" visible="false">
            <td>
                <asp:Label ID="lblCategorias" runat="server" Text="Categorías de riesgo" />
                <asp:GridView ID="gvCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkCategoria" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarCategoria_CheckedChanged" />
                                <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
    <asp:Label ID="lblPeriodoMonitoreo" runat="server" Text="Monitoreos del elemento seleccionado" /><br />
    <asp:Label ID="lblNoMonitoreo" runat="server" Visible="false" CssClass="error" />
    <table id="tblElemento" runat="server" visible="false">
        <tr>
            <td>
                <asp:Label ID="lblElemento" runat="server" Visible="false" />
                <asp:GridView ID="gvMonitoreos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField HeaderText="Fecha del monitoreo">
                            <ItemTemplate>
                                <asp:Label ID="lblFechaMonitoreo" runat="server" Text='<%# Eval("fechaMonitoreo") %>' Style="display:none" />
                                <asp:Label ID="lblFechaMonitoreoPresentacion" runat="server" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="proteccionExistenteMonitoreo" HeaderText="Protección existente (%)" />
                        <asp:BoundField DataField="riesgoResidualMonitoreo" HeaderText="Riesgo residual (%)" />
                    </Columns>
                </asp:GridView>
                <telerik:ReportViewer ID="rvGraficaHistorico" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaHistoricosMonitoreosPorArea" />
            </td>
        </tr>
    </table>
    <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
