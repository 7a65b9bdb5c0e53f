<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAmenazasParaPlanTratamientoCumplControles.aspx.vb" Inherits="ZalsaNex.ListarAmenazasParaPlanTratamientoCumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAmenazasParaPlanTratamientoCumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAlerta" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaEtapa" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Planeación del seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPasoEtapa4" runat="server" />
    <h2><asp:Label ID="lblPlanearSeguimiento" runat="server" Text="Planear el seguimiento de las acciones de tratamiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idPlanMejoramientoAmenaza">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Amenaza">
                <ItemTemplate><asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblProteccion" runat="server" Text='<%# Eval("proteccionExistente") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Seguimiento planeado">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerPlan" runat="server" CommandName="VERPLANSEGUIMIENTO" CommandArgument='<%# Eval("idPlanMejoramientoAmenaza") %>' Text="Ver acciones" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" /><br />
    <asp:Label ID="lblInfoGeneral" runat="server" Visible="false" />
    <asp:GridView ID="gvAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
            <asp:BoundField DataField="fechaCompromiso" HeaderText="Fecha de compromiso" DataFormatString="{0:d}" />
            <asp:BoundField DataField="fechaSeguimiento" HeaderText="Fecha de seguimiento" DataFormatString="{0:d}" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditarPlan" runat="server" CommandName="EDITARPLANSEGUIMIENTO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text="Planear seguimiento" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
