<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRiesgoInherenteSegmento.aspx.vb" Inherits="ZalsaNex.ReporteRISegmento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReporteRISegmento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAgente" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRISegmento" runat="server" Text="Riesgo inherente por segmento" /></div>
    <div><asp:Label ID="lblNoSegmento" runat="server" Text="El agente generador no tiene segmentos con amenazas en el estudio" Visible="false" /></div>
    <div><asp:GridView ID="gvPerfilRISegmento" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idSegmento" EmptyDataText="No hay datos para mostrar">
        <Columns>
            <asp:BoundField DataField="nombreSegmento" HeaderText="Segmento" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="RiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="significadoRiesgo" HeaderText="Significado" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idSegmento") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="TotalAmenazasMuyAlto" HeaderText="Muy alto" />
            <asp:BoundField DataField="TotalAmenazasGrave" HeaderText="Alto" />
            <asp:BoundField DataField="TotalAmenazasAlto" HeaderText="Medio" />
            <asp:BoundField DataField="TotalAmenazasAceptable" HeaderText="Aceptable" />
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaRiesgoInherentePorSegmento" runat="server" Width="100%" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaRiesgoInherentePorSegmento"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
