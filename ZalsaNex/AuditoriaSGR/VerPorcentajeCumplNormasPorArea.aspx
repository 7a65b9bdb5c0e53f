<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPorcentajeCumplNormasPorArea.aspx.vb" Inherits="ZalsaNex.VerPorcentajeCumplNormasPorArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPorcentajeCumplNormasPorArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Cumplimiento por área" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Porcentaje de cumplimiento de las normas por área" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idArea">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdArea" runat="server" Text='<%# Eval("idArea") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Área">
                <ItemTemplate><asp:Label ID="lblNombreArea" runat="server" Text='<%# Eval("nombreArea") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="proteccionExistenteAuditoria" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerOficinas" runat="server" CommandName="VER OFICINAS" CommandArgument='<%# Eval("idArea") %>' Text="Ver oficinas" CausesValidation="false" />
                    <asp:Label ID="lblTieneOficinas" runat="server" Text='<%# Eval("tieneOficinas") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idArea") %>' Text="Ver hallazgos" CausesValidation="false" />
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
    <telerik:ReportViewer ID="rvReporteGraficaCumplNormaPorArea" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaCumplNormaPorArea" />
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
