<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRIEscenarioNivelTres.aspx.vb" Inherits="ZalsaNex.PerfilRIEscenarioNivelTres" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRIEscenarioNivelTres" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivel" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblIndicadoresRangoPerdida" runat="server" Text="Distribución de amenazas por rango de pérdida" /></div>
    <div><asp:Label ID="lblDatosEscenario" runat="server" Text="Datos del escenario" /></div>
    <div><asp:Label ID="lblNombreEscenario" runat="server" Text="Escenario:" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNuneroTotalAmenazas" runat="server" Text="Número total de amenazas:" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRiesgoCategoria" runat="server" Text="Riesgo inherente:" /></div>
    <div><asp:Label ID="lblRiesgoInherente" runat="server" Text="" /></div>
    <div><asp:Label ID="lblSignificadoRiesgoInherente" runat="server" Text="Significado del riesgo inherente:" /></div>
    <div><asp:Label ID="lblSignificadoRiesgo" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvRangoPerdida" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idRango" EmptyDataText="No hay amenazas en los rangos de pérdida">
        <Columns>
            <asp:BoundField DataField="valorInicial" HeaderText="Valor inicial" />
            <asp:BoundField DataField="valorFinal" HeaderText="Valor final" />
            <asp:BoundField DataField="totalAmenazasPorNivel" HeaderText="Total amenazas" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idRango") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaPerfileriesgoInherentePorEscenarioNivel3" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorEscenarioNivel3"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
