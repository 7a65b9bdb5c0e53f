<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="HistoricoMonitoreoOficinas.aspx.vb" Inherits="ZalsaNex.HistoricoMonitoreoOficinas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cHistoricoMonitoreoOficinas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Históricos de monitoreos por oficina" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblHistoricoMonitoreoOficinas" runat="server" Text="Histórico de monitoreos por oficina" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    Área organizacional: <asp:Label ID="lblAreaOrganizacional" runat="server" />
    <table>
        <tr id="trOficinas" runat="server">
            <td>
                <asp:Label ID="lblOficinas" runat="server" Text="Oficinas" />
                <asp:GridView ID="gvOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkOficina" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarOficina_CheckedChanged" />
                                <asp:Label ID="lblIdOficina" runat="server" Text='<%# Eval("idOficina") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idOficina" HeaderText="Código" />
                        <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
    <asp:Label ID="lblPeriodoMonitoreo" runat="server" Text="Monitoreos de la oficina seleccionada" /><br />
    <asp:Label ID="lblNoMonitoreo" runat="server" Visible="false" CssClass="error" Text="La oficina no ha sido monitoreada." />
    <table id="tblOficina" runat="server" visible="false">
        <tr>
            <td>
                <asp:Label ID="lblOficina" runat="server" Visible="false" />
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
                <telerik:ReportViewer ID="rvReporteGraficaHistoricosMonitoreosOficina" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaHistoricosMonitoreosOficinas" />
            </td>
        </tr>
    </table>
    <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
