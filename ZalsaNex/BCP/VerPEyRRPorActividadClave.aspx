<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorActividadClave.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorActividadClave" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorActividadClave" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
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
            <asp:BoundField DataField="idActividadCritica" HeaderText="Id" />
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:BoundField DataField="porcentajePE" HeaderText="% protección existente" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="% riesgo residual" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="riesResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField><ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:LinkButton ID="lnkVerAreas" runat="server" CommandName="VER AREAS" CommandArgument='<%# Eval("idActividadCritica") %>' Text="Ver áreas" /> <asp:LinkButton ID="lnkVerCategorias" runat="server" CommandName="VER CATEGORIAS" CommandArgument='<%# Eval("idActividadCritica") %>' Text="Ver categorías" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <telerik:ReportViewer ID="rvReporteGraficaPEPorActividad" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorActividad" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
