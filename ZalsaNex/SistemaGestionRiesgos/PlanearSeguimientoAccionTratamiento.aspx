<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PlanearSeguimientoAccionTratamiento.aspx.vb" Inherits="ZalsaNex.PlanearSeguimientoAccionTratamiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPlanearSeguimientoAccionTratamiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAlerta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdMonitoreo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaEtapa4" runat="server" Text="Etapa 4 &gt; Planear el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblRutaEtapa7" runat="server" Text="Etapa 7 &gt; Planeación del mejoramiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoEtapa4" runat="server" Text="Paso 4.3.2" Visible="false" /></div>
    <div><asp:Label ID="lblPasoEtapa7" runat="server" Text="Paso 7.2.2" Visible="false" /></div>
    <div><asp:Label ID="lblPlanearSeguimiento" runat="server" Text="Planear el seguimiento de las acciones de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblPlaneacionMejoramiento" runat="server" Text="Planeación de las acciones de mejoramiento" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Identificador">
                <ItemTemplate><asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Amenaza">
                <ItemTemplate><asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblProteccion" runat="server" Text='<%# Eval("proteccionExistente") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Plan de seguimiento">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerPlanSeguimiento" runat="server" CommandName="VERPLANSEGUIMIENTO" CommandArgument='<%# Eval("idPlanMejoramientoAmenaza") %>' Text="Ver acciones" CausesValidation="false" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblInfoGeneral" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblNoInfo" runat="server" Visible="false" CssClass="mensaje" Text="No hay amenazas terminadas para mostrar en el reporte." /></div>
    <div><asp:GridView ID="gvAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área ejecutora" />
            <asp:BoundField DataField="fechaCompromiso" HeaderText="Fecha compromiso" DataFormatString="{0:d}" />
            <asp:TemplateField HeaderText="Plan de seguimiento">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditarPlanSeguimiento" runat="server" CommandName="EDITARPLANSEGUIMIENTO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text="Planear" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
