<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecutarSeguimientoAccionesMejCumplNormas.aspx.vb" Inherits="ZalsaNex.EjecutarSeguimientoAccionesMejCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecutarSeguimientoAccionesMejCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Ejecución del seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEjecutarSeguimientoAM" runat="server" Text="Ejecutar el seguimiento de las acciones de mejoramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaCapitulos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idPlanMejoramientoAuditoria">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdCapitulo" runat="server" Text='<%# Eval("idCapitulo") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionCapitulo" HeaderText="Capítulo" />
            <asp:TemplateField HeaderText="Efectividad de las acciones">
                <ItemTemplate>
                    <asp:DropDownList ID="drpEfectividad" runat="server" />
                    <asp:Label ID="lblIdEfectividad" runat="server" Text='<%# Eval("idEfectividad") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Acciones">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoAuditoria") %>' Text="Ver acciones" CausesValidation="false" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEstadisticasAT" runat="server" Text="Estadísticas" CausesValidation="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
