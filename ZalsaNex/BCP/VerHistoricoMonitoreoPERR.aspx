<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerHistoricoMonitoreoPERR.aspx.vb" Inherits="ZalsaNex.VerHistoricoMonitoreoPERR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerHistoricoMonitoreoPERR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <table>
        <tr><td><asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" /></td></tr>
        <tr><td><asp:Label ID="lblIdentificadorArea" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblRuta" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td></tr>
        <tr><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPaso" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblHistoricoMonitoreo" runat="server" Text="Historico Monitoreo" /></td></tr>
        <tr><td><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblSeleccion" runat="server" /></td></tr>
        <tr><td><asp:RadioButtonList ID="rblElemento" runat="server" RepeatDirection="Horizontal" AutoPostBack="true">
            <asp:ListItem Value="TipoAreas" Text="Tipos de área" />
            <asp:ListItem Value="areas" Text="Áreas" />
            <asp:ListItem Value="actividades" Text="Actividades clave" />
            <asp:ListItem Value="categorias" Text="Categorías" />
        </asp:RadioButtonList></td></tr>
        <tr id="trTipoAreas" runat="server">
            <td>
                <asp:GridView ID="gvTipoArea" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkTipoArea" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarTipoArea_CheckedChanged" />
                                <asp:Label ID="lblIdTipoArea" runat="server" Text='<%# Eval("idTipoArea") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idTipoArea" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionTipoArea" HeaderText="Tipo de área" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trAreas" runat="server">
            <td>
                <asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkArea" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarArea_CheckedChanged" />
                                <asp:Label ID="lblIdArea" runat="server" Text='<%# Eval("idArea") %>' Style="display:none" />
                                <asp:Label ID="lblTieneOficinas" runat="server" Text='<%# Eval("tieneOficinas") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idArea" HeaderText="Código" />
                        <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:LinkButton ID="lnkVerOficinas" runat="server" Visible="false" Text="Ver oficinas" CommandName="VER_OFICINAS" CommandArgument='<%# Eval("idArea") %>' />
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trActividades" runat="server">
            <td>
                <asp:GridView ID="gvEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkActividad" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarActividad_CheckedChanged" />
                                <asp:Label ID="lblIdActividadCritica" runat="server" Text='<%# Eval("idActividadCritica") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idActividadCritica" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trCategorias" runat="server">
            <td>
                <asp:GridView ID="gvCategorias" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkCategoria" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarCategoria_CheckedChanged" />
                                <asp:Label ID="lblIdCategoriaBcp" runat="server" Text='<%# Eval("idCategoriaBcp") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr id="trOficinas" runat="server">
            <td>
                <asp:GridView ID="gvOficinas" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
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
        <tr><td><asp:Label ID="lblPeriodoMonitoreo" runat="server" Text="Periodo Monitoreo" /></td></tr>
        <tr><td><asp:Label ID="lblElemento" runat="server" /></td></tr>
        <tr><td><table id="tblElemento" runat="server"><tr><td></td></tr></table></td></tr>
        <tr><td><asp:GridView ID="gvMonitoreos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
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
            </asp:GridView></td></tr>
        <tr><td><telerik:ReportViewer ID="rvReporteGraficaHistoricoMonitoreosBcp" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaHistoricoMonitoreosBcp" /></td></tr>
        <tr><td><asp:Button ID="btnReporte" runat="server" Text="Reporte" /></td></tr>
        <tr><td><asp:Button ID="btnReporteOficina" runat="server" Visible="false" Text="Reporte Oficina" /></td></tr>
        <tr><td><asp:Button ID="btnVolver" runat="server" Text="Volver" /></td></tr>
        <tr><td><asp:Button ID="btnVolverOficinas" runat="server" Visible="false" Text="Volver Oficinas" /></td></tr>
    </table>
</asp:Content>
