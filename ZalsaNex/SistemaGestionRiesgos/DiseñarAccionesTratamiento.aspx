<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Dise_arAccionesTratamiento.aspx.vb" Inherits="ZalsaNex.DiseñarAccionesTratamiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDiseñarAccionesTratamiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta4" runat="server" Text="Etapa 4 &gt; Diseñar las acciones de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblRuta7" runat="server" Text="Etapa 7 &gt; Diseñar las acciones de mejoramiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso4" runat="server" Text="Paso 4.3.1" Visible="false" /></div>
    <div><asp:Label ID="lblPaso7" runat="server" Text="Paso 7.2.1" Visible="false" /></div>
    <div><asp:Label ID="lblDiseñarAcciones" runat="server" Text="Diseñar las acciones de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblDiseñarAccionesMejoramiento" runat="server" Text="Diseñar las acciones de mejoramiento" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblProteccion" runat="server" Text='<%# Eval("proteccionExistente") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Manejabilidad">
                <ItemTemplate>
                    <asp:DropDownList ID="drpManejabilidadRiesgo" runat="server" />
                    <asp:Label ID="lblIdManejabilidad" runat="server" Text='<%# Eval("idManejabilidad") %>' Style="display:none" />
                    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text='<%# Eval("idPlanMejoramientoAmenaza") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Text='<%# Eval("idEstudioAmenaza") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioEscenario" runat="server" Text='<%# Eval("idEstudioEscenario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Escenarios">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerEscenarios" runat="server" CommandName="VERESCENARIOS" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Ver escenarios" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Acciones asociadas">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONEST" CommandArgument='<%# Eval("idPlanMejoramientoAmenaza") %>' Text="Ver acciones" CausesValidation="false" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblNoAccionTratamiento" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEscenario" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
            <asp:BoundField DataField="alternativa" HeaderText="Alternativa" />
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área ejecutora" />
            <asp:TemplateField HeaderText="Acciones">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAccion" runat="server" CommandName="VERACCIONTRATAMIENTO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text="Editar" CausesValidation="false" />
                    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Text='<%# Eval("idEstudioAmenaza") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="2" Text="Acciones del estudio" /><asp:ListItem Value="3" Text="Acciones por área" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporteEstudio" runat="server" Text="Reporte del estudio" Visible="false" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporteRelacion" runat="server" Text="Reporte de relación" Visible="false" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAdicionarAT" runat="server" Text="Adicionar acción" Visible="false" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
