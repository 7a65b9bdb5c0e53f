<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarParametrosMonitoreo.aspx.vb" Inherits="ZalsaNex.EditarParametrosMonitoreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarParametrosMonitoreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidManejabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblidEstadoRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblidEfectividadTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblidEstadoRecomendacion" runat="server" Style="display:none" />
    <asp:Label ID="lblidPrioridad" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Parámetros de monitoreo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosMonitoreo" runat="server" Text="Parámetros de monitoreo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:GridView ID="gvManejabilidadRiesgo" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Manejabilidad">
                <ItemTemplate>
                    <asp:Label ID="lblIdManejabilidad" runat="server" Text='<%# Eval("idManejabilidad") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoManejabilidad" runat="server" MaxLength="100" Text='<%# Eval("Manejabilidad") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvEstadoRiesgo" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Estado del riesgo">
                <ItemTemplate>
                    <asp:Label ID="lblIdEstadoRiesgo" runat="server" Text='<%# Eval("idEstadoRiesgo") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoEstadoRiesgo" runat="server" MaxLength="100" Text='<%# Eval("EstadoRiesgo") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvEfectividadAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Efectividad de las acciones">
                <ItemTemplate>
                    <asp:Label ID="lblIdEfectividad" runat="server" Text='<%# Eval("idEfectividad") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoEfectividad" runat="server" MaxLength="100" Text='<%# Eval("Efectividad") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvPrioridadRecomendacion" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Prioridad de la acción">
                <ItemTemplate>
                    <asp:Label ID="lblIdPrioridad" runat="server" Text='<%# Eval("idPrioridad") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoPrioridadRecomendacion" runat="server" MaxLength="100" Text='<%# Eval("PrioridadRecomendacion") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvEstadoRecomendacion" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Estado de la acción">
                <ItemTemplate>
                    <asp:Label ID="lblIdEstadoAccion" runat="server" Text='<%# Eval("idEstadoAccion") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoEstadoRecomendacion" runat="server" MaxLength="100" Text='<%# Eval("EstadoRecomendacion") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
