<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAnalisisIncumplControles.aspx.vb" Inherits="ZalsaNex.VerAnalisisIncumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAnalisisIncumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblNumeroFila" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Análisis de incumplimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio:" />
    <asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Análisis de los motivos de incumplimiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <br /><asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Motivos de incumplimiento" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idMotivoIncumplimientoSgr" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaTortaAnalisisIncumplSGR" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaTortaAnalisisIncumplSGR" />
    <br />
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Motivos de incumplimiento por área" />
        <asp:ListItem Value="2" Text="Resumen de incumplimientos por dependencia y motivo" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
