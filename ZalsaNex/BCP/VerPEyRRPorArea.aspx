<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorArea.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:GridView ID="gvProteccionExistente" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idArea" HeaderText="Id" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="porcentajePE" HeaderText="% protección existente" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="% riesgo residual" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="riesResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField><ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:LinkButton ID="lnkVerActividades" runat="server" CommandName="VER ACTIVIDADES" CommandArgument='<%# Eval("idArea") %>' Text="Ver actividades" /> <asp:LinkButton ID="lnkVerCategorias" runat="server" CommandName="VER CATEGORIAS" CommandArgument='<%# Eval("idArea") %>' Text="Ver categorías" /> <asp:LinkButton ID="lnkVerOficinas" runat="server" CommandName="VER OFICINAS" CommandArgument='<%# Eval("idArea") %>' Text="Ver oficinas" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaPEPorArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorArea" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
