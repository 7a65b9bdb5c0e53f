<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPorcentajeCumplNormasPorOficina.aspx.vb" Inherits="ZalsaNex.VerPorcentajeCumplNormasPorOficina" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPorcentajeCumplNormasPorOficina" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Cumplimiento por oficina" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Porcentaje de cumplimiento de las normas por oficina" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idOficina">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdOficina" runat="server" Text='<%# Eval("idOficina") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Oficina">
                <ItemTemplate><asp:Label ID="lblNombreOficina" runat="server" Text='<%# Eval("nombreOficina") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="proteccionExistenteAuditoria" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idOficina") %>' Text="Ver hallazgos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br /><asp:Label ID="lblDatos" runat="server" Visible="false" />
    <asp:Label ID="lblNoHallazgos" runat="server" Visible="false" />
    <asp:GridView ID="gvHallazgos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="idHallazgoCumplimientoNorma" HeaderText="Código" />
            <asp:BoundField DataField="descripcionHallazgo" HeaderText="Hallazgo" />
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaCumplNormaPorOficina" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaCumplNormaPorOficina" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
