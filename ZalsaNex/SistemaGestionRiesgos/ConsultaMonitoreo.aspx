<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsultaMonitoreo.aspx.vb" Inherits="ZalsaNex.ConsultaMonitoreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsultaMonitoreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Consulta de monitoreos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblHistoricoMonitoreo" runat="server" Text="Últimos monitoreos del estudio" /></h2>
    <asp:Label ID="lblSinMonitoreo" runat="server" Visible="false" Text="El estudio aún no tiene monitoreos." />
    <asp:GridView ID="gvMonitoreos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idMonitoreo" HeaderText="Monitoreo" />
            <asp:BoundField DataField="fechaMonitoreo" HeaderText="Fecha" DataFormatString="{0:yyyy-MM-dd}" />
            <asp:TemplateField HeaderText="Estado">
                <ItemTemplate>
                    <asp:Label ID="lblDescripcionEstado" runat="server" />
                    <asp:Label ID="lblEstado" runat="server" Text='<%# Eval("estadoMonitoreo") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idMonitoreo") %>' Text="Ver" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosMonitoreo" runat="server" /><br />
    <asp:Menu ID="MenuPestanas" runat="server" Orientation="Horizontal">
        <Items>
            <asp:MenuItem Text="Acciones de mejoramiento" Value="0" />
            <asp:MenuItem Text="Resultados del monitoreo" Value="1" />
        </Items>
    </asp:Menu>
    <asp:MultiView ID="mvMonitoreo" runat="server" ActiveViewIndex="0">
        <asp:View ID="vwAcciones" runat="server">
            <asp:Label ID="lblNoAccionTratamiento" runat="server" Visible="false" />
            <asp:GridView ID="gvAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idAccionTratamiento" HeaderText="Código" />
                    <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
                    <asp:BoundField DataField="fechaCompromiso" HeaderText="Fecha de compromiso" DataFormatString="{0:yyyy-MM-dd}" />
                    <asp:BoundField DataField="fechaSeguimiento" HeaderText="Fecha de seguimiento" DataFormatString="{0:yyyy-MM-dd}" />
                    <asp:BoundField DataField="texto" HeaderText="Estado" />
                    <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
                    <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                    <asp:BoundField DataField="Supervisor" HeaderText="Supervisor" />
                    <asp:BoundField DataField="Ejecutor" HeaderText="Ejecutor" />
                </Columns>
            </asp:GridView>
        </asp:View>
        <asp:View ID="vwResultado" runat="server">
            <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
                    <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
                    <asp:BoundField DataField="idArea" HeaderText="Código área" />
                    <asp:BoundField DataField="descripcion" HeaderText="Área organizacional" />
                    <asp:TemplateField HeaderText="Protección existente">
                        <ItemTemplate>
                            <asp:Label ID="lblPE" runat="server" />
                            <asp:Label ID="lblPorcPE" runat="server" Text='<%# Eval("promedioPE") %>' />
                            <asp:Label ID="lblDescPE" runat="server" Text='<%# Eval("textoPE") %>' />
                            <asp:Label ID="lblColor" runat="server" Text='<%# Eval("promedioColorPE") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Riesgo residual">
                        <ItemTemplate>
                            <asp:Label ID="lblRR" runat="server" />
                            <asp:Label ID="lblPorcRR" runat="server" Text='<%# Eval("promedioRR") %>' />
                            <asp:Label ID="lblDescRR" runat="server" Text='<%# Eval("textoRR") %>' />
                            <asp:Label ID="lblColorRR" runat="server" Text='<%# Eval("promedioColorRR") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </asp:View>
    </asp:MultiView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
