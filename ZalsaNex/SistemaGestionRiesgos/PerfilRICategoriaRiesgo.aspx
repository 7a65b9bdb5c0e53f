<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRICategoriaRiesgo.aspx.vb" Inherits="ZalsaNex.PerfilRICategoriaRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRICategoriaRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRICategoria" runat="server" Text="Perfil de riesgo inherente por categoría de riesgo" /></div>
    <div><asp:GridView ID="gvPerfilRICategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCategoriaRiesgo" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="RInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="significadoRiesgo" HeaderText="Significado" />
            <asp:TemplateField HeaderText="Nivel">
                <ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idCategoriaRiesgo") %>' Text="Ver niveles" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
