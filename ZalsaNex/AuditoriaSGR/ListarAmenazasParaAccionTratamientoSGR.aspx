<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAmenazasParaAccionTratamientoSGR.aspx.vb" Inherits="ZalsaNex.ListarAmenazasParaAccionTratamientoSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAmenazasParaAccionTratamientoSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Definición del plan" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblDiseñarAcciones" runat="server" Text="Acciones de tratamiento del incumplimiento de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idPlanMejoramientoAmenaza">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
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
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Terminada">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Acciones de tratamiento">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONEST" CommandArgument='<%# Eval("idPlanMejoramientoAmenaza") %>' Text="Ver acciones" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblNoAccionTratamiento" runat="server" Visible="false" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
            <asp:BoundField DataField="alternativa" HeaderText="Alternativa" />
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAccion" runat="server" CommandName="VERACCIONTRATAMIENTO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text="Editar" CausesValidation="false" />
                    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Text='<%# Eval("idEstudioAmenaza") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnAdicionarAT" runat="server" Text="Adicionar acción" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
