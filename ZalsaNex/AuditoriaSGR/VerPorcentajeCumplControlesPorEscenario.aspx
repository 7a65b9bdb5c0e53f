<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPorcentajeCumplControlesPorEscenario.aspx.vb" Inherits="ZalsaNex.VerPorcentajeCumplControlesPorEscenario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPorcentajeCumplControlesPorEscenario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de controles / Cumplimiento por escenario" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Porcentaje de cumplimiento de los controles por escenario" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioEscenario">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdEscenario" runat="server" Text='<%# Eval("idEscenario") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Escenario">
                <ItemTemplate><asp:Label ID="lblDescripcionEscenario" runat="server" Text='<%# Eval("descripcionEscenario") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="proteccionExistenteMonitoreo" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idEstudioEscenario") %>' Text="Ver hallazgos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br /><asp:Label ID="lblDatos" runat="server" Visible="false" />
    <asp:Label ID="lblNoHallazgos" runat="server" Visible="false" />
    <asp:GridView ID="gvHallazgos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idHallazgoCumplimientoControl" HeaderText="Código" />
            <asp:BoundField DataField="descripcionHallazgo" HeaderText="Hallazgo" />
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaCumplControlPorEscenario" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaCumplControlPorEscenario" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
