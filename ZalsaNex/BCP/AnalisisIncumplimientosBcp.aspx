<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AnalisisIncumplimientosBcp.aspx.vb" Inherits="ZalsaNex.AnalisisIncumplimientosBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAnalisisIncumplimientosBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblNumeroFila" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvMatriz" runat="server" ShowHeaderWhenEmpty="true" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Motivos Incumplimiento" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteTortaMotIncBcpPorArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteTortaMotIncBcpPorArea" />
    <asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="1" Text="Incumplimientos por área" /><asp:ListItem Value="2" Text="Resumen de requerimientos por incumplimiento y área" /></asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
