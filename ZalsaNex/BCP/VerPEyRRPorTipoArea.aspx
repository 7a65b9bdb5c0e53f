<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorTipoArea.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorTipoArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorTipoArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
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
            <asp:BoundField DataField="idTipoArea" HeaderText="Id" />
            <asp:BoundField DataField="descripcionTipoArea" HeaderText="Tipo de área" />
            <asp:BoundField DataField="porcentajePE" HeaderText="% protección existente" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="% riesgo residual" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="riesResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField><ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:LinkButton ID="lnkVerActividades" runat="server" CommandName="VER ACTIVIDADES" CommandArgument='<%# Eval("idTipoArea") %>' Text="Ver actividades" /> <asp:LinkButton ID="lnkVerCategorias" runat="server" CommandName="VER CATEGORIAS" CommandArgument='<%# Eval("idTipoArea") %>' Text="Ver categorías" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaPEPorTipoArea" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorTipoArea" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
