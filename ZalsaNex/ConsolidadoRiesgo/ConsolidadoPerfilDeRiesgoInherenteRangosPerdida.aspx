<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx.vb" Inherits="ZalsaNex.ConsolidadoPerfilDeRiesgoInherenteRangosPerdida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoPerfilDeRiesgoInherenteRangosPerdida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdNivel" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdCategoria" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" />
        <asp:Label ID="lblElemento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaProcesoGeneral" runat="server" Text="Perfil de riesgo inherente por proceso general" Visible="false" />
        <asp:Label ID="lblRutaProcesoTP" runat="server" Text="Perfil de riesgo inherente por proceso por tipo de proceso" Visible="false" />
        <asp:Label ID="lblRutaCategoriaGeneral" runat="server" Text="Perfil de riesgo inherente por categoría general" Visible="false" />
        <asp:Label ID="lblRutaCategoriaTP" runat="server" Text="Perfil de riesgo inherente por categoría por tipo de proceso" Visible="false" />
        <asp:Label ID="lblRutaAreaGeneral" runat="server" Text="Perfil de riesgo inherente por área general" Visible="false" />
        <asp:Label ID="lblRutaAreaTP" runat="server" Text="Perfil de riesgo inherente por área por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /> <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGeneral" runat="server" Text="Vista general" Visible="false" />
        <asp:Label ID="lblPasoTipoProceso" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblPerfilRRProcesoRango" runat="server" Text="Amenazas del nivel de riesgo por rango de pérdida" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblProceso" runat="server" Text="" /> <asp:Label ID="lblCategoria" runat="server" Text="" /> <asp:Label ID="lblArea" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRangoPerdida" runat="server" AutoGenerateColumns="false" ShowHeaderWhenEmpty="true" CssClass="grilla" DataKeyNames="idRango" EmptyDataText="No hay rangos de pérdida para mostrar">
        <Columns>
            <asp:BoundField DataField="idRango" HeaderText="Rango" />
            <asp:BoundField DataField="valorInicial" HeaderText="Valor inicial" />
            <asp:BoundField DataField="valorFinal" HeaderText="Valor final" />
            <asp:BoundField DataField="totalAmenazasPorNivel" HeaderText="Amenazas" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idRango") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="Amenazas del rango" Visible="false" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false" EmptyDataText="No hay amenazas en este rango">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReportePerfilRIPorRangosPerdida" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfilRIPorRangoPerdida"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
