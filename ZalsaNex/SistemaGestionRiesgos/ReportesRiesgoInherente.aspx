<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesRiesgoInherente.aspx.vb" Inherits="ZalsaNex.ReportesRiesgoInherente" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesRiesgoInherente" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioCategoria" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblVistaReporte" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta1" runat="server" Text="Valorar riesgos potenciales &gt; Reportes de riesgo inherente &gt; Por categoría de riesgo" Visible="false" />
        <asp:Label ID="lblRuta2" runat="server" Text="Valorar riesgos potenciales &gt; Reportes de riesgo inherente &gt; Por área organizacional" Visible="false" />
        <asp:Label ID="lblRuta3" runat="server" Text="Valorar riesgos potenciales &gt; Reportes de riesgo inherente &gt; Por escenario" Visible="false" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblReporteRICategoria" runat="server" Text="Reporte de riesgo inherente por categoría de riesgo" Visible="false" />
        <asp:Label ID="lblReporteRIAreas" runat="server" Text="Reporte de riesgo inherente por área organizacional" Visible="false" />
        <asp:Label ID="lblReporteRIEscenarios" runat="server" Text="Reporte de riesgo inherente por escenario" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblElemento" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay datos para mostrar">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="descripcionProbabilidad" HeaderText="Probabilidad" />
            <asp:BoundField DataField="valorProbabilidad" HeaderText="Valor probabilidad" />
            <asp:BoundField DataField="descripcionImpacto" HeaderText="Impacto" />
            <asp:BoundField DataField="valorImpacto" HeaderText="Valor impacto" />
            <asp:TemplateField HeaderText="Riesgo inherente">
                <ItemTemplate><%# Eval("descripcionRiesgoInherente") %><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="valorRiesgoInherente" HeaderText="Valor riesgo inherente" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblProbabilidad" runat="server" Text="Probabilidad" /></div>
    <div><asp:GridView ID="gvSemaforo" runat="server" CssClass="semaforo" ShowFooter="true">
        
    </asp:GridView></div>
    <div><asp:Label ID="lblImpacto" runat="server" Text="Impacto" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
