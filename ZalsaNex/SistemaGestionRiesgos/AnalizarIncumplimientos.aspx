<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AnalizarIncumplimientos.aspx.vb" Inherits="ZalsaNex.AnalizarIncumplimientos" MasterPageFile="~/LayoutInterno.Master" EnableEventValidation="false" %>
<asp:Content ID="cAnalizarIncumplimientos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblNumeroFila" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Análisis de incumplimientos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblResumenAnalisisIncumplimientos" runat="server" Text="Resumen del análisis de incumplimientos" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Motivos de incumplimiento" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idMotivoIncumplimiento" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosArea" runat="server" /><br />
    <telerik:ReportViewer ID="rvReporteTortaIncumplimientosPorArea" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteTortaIncumplimientosPorAreaOrganizacional"></telerik:ReportViewer>
    <asp:Label ID="lblNoInfo" runat="server" Visible="false" />
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Incumplimientos por área organizacional" />
        <asp:ListItem Value="2" Text="Resumen de incumplimientos por dependencia, motivo y controles" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
