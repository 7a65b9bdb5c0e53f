<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoRRPorProcesoAndCategoriaRiesgo.aspx.vb" Inherits="ZalsaNex.ConsolidadoRRPorProcesoAndCategoriaRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoRRPorProcesoAndCategoriaRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <h2>Consolidado de riesgo residual por proceso y categoría</h2>
    <div>Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblProceso" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRRProcesoCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay categorías con riesgo residual monitoreado">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
