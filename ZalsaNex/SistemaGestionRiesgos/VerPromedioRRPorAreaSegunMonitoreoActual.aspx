<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPromedioRRPorAreaSegunMonitoreoActual.aspx.vb" Inherits="ZalsaNex.VerPromedioRRPorAreaSegunMonitoreoActual" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPromedioRRPorAreaSegunMonitoreoActual" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7 &gt; Protección existente y riesgo residual por área &gt; Promedio por oficinas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblPromedioPeArea" runat="server" Text="Promedio de protección existente y riesgo residual del área en el monitoreo actual" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:DropDownList ID="drpAreas" runat="server" />
    <asp:GridView ID="gvArea" runat="server" AutoGenerateColumns="true" Visible="false" CssClass="grilla" />
    <asp:Label ID="lblNoOficinas" runat="server" Visible="false" Text="El área no tiene oficinas." />
    <asp:Label ID="lblOficinas" runat="server" Visible="false" Text="Promedio por oficina" />
    <asp:GridView ID="gvListaOficinas" runat="server" AutoGenerateColumns="true" Visible="false" CssClass="grilla" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
