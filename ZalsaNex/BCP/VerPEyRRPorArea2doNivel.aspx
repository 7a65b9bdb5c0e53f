<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRPorArea2doNivel.aspx.vb" Inherits="ZalsaNex.VerPEyRRPorArea2doNivel" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRPorArea2doNivel" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPagina" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaActividad" runat="server" Visible="false" Text="Ruta Actividad" />
    <asp:Label ID="lblRutaCategoria" runat="server" Visible="false" Text="Ruta Categoria" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTituloActividad" runat="server" Visible="false" Text="Titulo Actividad" />
    <asp:Label ID="lblTituloCategoria" runat="server" Visible="false" Text="Titulo Categoria" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:GridView ID="gvProtExistenteActividad" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idActividadCritica" HeaderText="Id" />
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:BoundField DataField="porcentajePE" HeaderText="% protección existente" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="% riesgo residual" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="riesResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField><ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idActividadCritica") %>' Text="Ver requerimientos" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvProtExistenteCategoria" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría" />
            <asp:BoundField DataField="porcentajePE" HeaderText="% protección existente" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="% riesgo residual" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="riesResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField><ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idCategoriaBcp") %>' Text="Ver requerimientos" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvRequerimiento" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <telerik:ReportViewer ID="rvReporteGraficaPEPorArea2doNivel" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEPorArea2doNivel" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
