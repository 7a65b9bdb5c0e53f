<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRIEscenario.aspx.vb" Inherits="ZalsaNex.PerfilRIEscenario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRIEscenario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRIEscenario" runat="server" Text="Perfil de riesgo inherente por escenario" /></div>
    <div><asp:GridView ID="gvPerfilRIEscenario" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEscenario" EmptyDataText="No hay datos de riesgo inherente para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="RInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="significadoRiesgo" HeaderText="Significado" />
            <asp:TemplateField HeaderText="Nivel">
                <ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEscenario") %>' Text="Ver niveles" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfileriesgoInherentePorEscenario" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorEscenario"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
