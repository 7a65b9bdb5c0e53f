<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConsolidadoPerfilDeRiesgoInherentePorProceso.aspx.vb" Inherits="ZalsaNex.ConsolidadoPerfilDeRiesgoInherentePorProceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConsolidadoPerfilDeRiesgoInherentePorProceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoProceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaPerfilRIProceso" runat="server" Text="Perfil de riesgo inherente por proceso general" Visible="false" /></div>
    <div><asp:Label ID="lblRutaPerfilRITPProceso" runat="server" Text="Perfil de riesgo inherente por proceso por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoGeneral" runat="server" Text="Vista general" Visible="false" /></div>
    <div><asp:Label ID="lblPasoTipoProceso" runat="server" Text="Vista por tipo de proceso" Visible="false" /></div>
    <div><asp:Label ID="lblPerfilRINiveles" runat="server" Text="Perfil de riesgo inherente por proceso" /></div>
    <div><asp:Label ID="lblNombreTipoProceso" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvPerfilRiesgoPorProceso" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudio" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="nombreEstudio" HeaderText="Proceso" />
            <asp:BoundField DataField="totalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="idEstudio" HeaderText="Código" />
            <asp:TemplateField HeaderText="MuyAlto">
                <ItemTemplate><asp:Label ID="lblIdEstudioA" runat="server" Text='<%# Eval("idEstudio") %>' Style="display:none" /><asp:LinkButton ID="lnkVerMuyAlto" runat="server" CommandName="VERMUYALTO" CommandArgument='<%# Eval("idNivelMa") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasMuyAlto" runat="server" Text='<%# Eval("totalAmenazasMuyAlto") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Grave">
                <ItemTemplate><asp:Label ID="lblIdEstudioG" runat="server" Text='<%# Eval("idEstudio") %>' Style="display:none" /><asp:LinkButton ID="lnkVerGrave" runat="server" CommandName="VERGRAVE" CommandArgument='<%# Eval("idNivelGr") %>' Text='<%# Eval("totalAmenazasGrave") %>' CausesValidation="false" /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Alto">
                <ItemTemplate><asp:Label ID="lblIdEstudioB" runat="server" Text='<%# Eval("idEstudio") %>' Style="display:none" /><asp:LinkButton ID="lnkVerAlto" runat="server" CommandName="VERALTO" CommandArgument='<%# Eval("idNivelAl") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasAlto" runat="server" Text='<%# Eval("totalAmenazasAlto") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Aceptable">
                <ItemTemplate><asp:Label ID="lblIdEstudioC" runat="server" Text='<%# Eval("idEstudio") %>' Style="display:none" /><asp:LinkButton ID="lnkVerAceptable" runat="server" CommandName="VERACEPTABLE" CommandArgument='<%# Eval("idNivelAc") %>' CausesValidation="false"><asp:Label ID="lblTotalAmenazasAceptable" runat="server" Text='<%# Eval("totalAmenazasAceptable") %>' /></asp:LinkButton></ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfilRIPorProceso" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfilRIPorProceso"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
