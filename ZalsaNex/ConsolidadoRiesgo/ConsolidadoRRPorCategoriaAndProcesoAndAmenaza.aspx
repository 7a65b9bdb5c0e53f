<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorCategoriaAndProcesoAndAmenaza.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorCategoriaAndProcesoAndAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorCategoriaAndProcesoAndAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text="" Style="display:none" /></div>
    <h2>Consolidado de riesgo residual por categoría, proceso y amenaza</h2>
    <div>Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblProceso" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRRAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenaza" EmptyDataText="No hay amenazas con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
