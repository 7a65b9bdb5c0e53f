<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorProcesoPerfilDeRiesgo.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorProcesoPerfilDeRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorProcesoPerfilDeRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <h2>Perfil de riesgo residual por proceso</h2>
    <div>Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvPerfilRRPorProceso" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudio" EmptyDataText="No hay procesos con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="nombreEstudio" HeaderText="Proceso" />
            <asp:BoundField DataField="totalAmenazas" HeaderText="Total amenazas" />
            <asp:TemplateField HeaderText="Muy alto">
                <ItemTemplate><asp:LinkButton ID="lnkMuyAlto" runat="server" CommandName="VERMUYALTO" CommandArgument='<%# Eval("idEstudio") %>' Text='<%# Eval("totalAmenazasMuyAlto") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Grave">
                <ItemTemplate><asp:LinkButton ID="lnkGrave" runat="server" CommandName="VERGRAVE" CommandArgument='<%# Eval("idEstudio") %>' Text='<%# Eval("totalAmenazasGrave") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Alto">
                <ItemTemplate><asp:LinkButton ID="lnkAlto" runat="server" CommandName="VERALTO" CommandArgument='<%# Eval("idEstudio") %>' Text='<%# Eval("totalAmenazasAlto") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Aceptable">
                <ItemTemplate><asp:LinkButton ID="lnkAceptable" runat="server" CommandName="VERACEPTABLE" CommandArgument='<%# Eval("idEstudio") %>' Text='<%# Eval("totalAmenazasAceptable") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblRangos" runat="server" Text="Amenazas del nivel por rango de pérdida" Visible="false" /></div>
    <div><asp:GridView ID="gvRangosPerdida" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valorInicial" HeaderText="Valor inicial" />
            <asp:BoundField DataField="valorFinal" HeaderText="Valor final" />
            <asp:BoundField DataField="totalAmenazasPorNivel" HeaderText="Amenazas" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
