<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPorcentajeCumplControlesPorArea.aspx.vb" Inherits="ZalsaNex.VerPorcentajeCumplControlesPorArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPorcentajeCumplControlesPorArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de controles / Cumplimiento por área" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Porcentaje de cumplimiento de los controles por área" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioArea">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdArea" runat="server" Text='<%# Eval("idArea") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Área">
                <ItemTemplate><asp:Label ID="lblNombreArea" runat="server" Text='<%# Eval("nombreArea") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="proteccionExistenteMonitoreo" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerOficinas" runat="server" CommandName="VER OFICINAS" CommandArgument='<%# Eval("idEstudioArea") %>' Text="Ver oficinas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idEstudioArea") %>' Text="Ver hallazgos" CausesValidation="false" />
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
    <telerik:ReportViewer ID="rvReporteGraficaCumplControlPorArea" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaCumplControlPorArea" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
