<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAmenzazasSinControlesEtapa7.aspx.vb" Inherits="ZalsaNex.VerAmenzazasSinControlesEtapa7" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAmenzazasSinControlesEtapa7" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7 &gt; Amenazas sin controles" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblAmenazasSinControles" runat="server" Text="Amenazas con controles pendientes de implantar por acciones de tratamiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoAmenazas" runat="server" Visible="false" Text="No hay amenazas con acciones de tratamiento pendientes." />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Amenaza">
                <ItemTemplate><asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idEscenario" HeaderText="Código escenario" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Riesgo inherente">
                <ItemTemplate><%# Eval("descripcionRiesgoInherente") %><asp:Label ID="lblColorRI" runat="server" Text='<%# Eval("colorRI") %>' Style="display:none" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate><%# Eval("descripcionPE") %><asp:Label ID="lblColorPE" runat="server" Text='<%# Eval("colorPE") %>' Style="display:none" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Riesgo residual">
                <ItemTemplate><%# Eval("descripcionRR") %><asp:Label ID="lblColorRR" runat="server" Text='<%# Eval("colorRR") %>' Style="display:none" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoAmenaza") %>' Text="Ver acciones" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAcciones" runat="server" AutoGenerateColumns="false" Visible="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción de tratamiento" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
