<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReporteRIAgenteGenerador.aspx.vb" Inherits="ZalsaNex.ReporteRIAgenteGenerador" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReporteRIAgenteGenerador" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPagina" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRIAgente" runat="server" Text="Riesgo inherente por agente generador" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvPerfilRIAgente" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAgente" EmptyDataText="No hay agentes generadores con amenazas en el estudio">
        <Columns>
            <asp:BoundField DataField="nombreAgente" HeaderText="Agente generador" />
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="RiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="significadoRiesgo" HeaderText="Significado" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idAgente") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="TotalAmenazasMuyAlto" HeaderText="Muy alto" />
            <asp:BoundField DataField="TotalAmenazasGrave" HeaderText="Alto" />
            <asp:BoundField DataField="TotalAmenazasAlto" HeaderText="Medio" />
            <asp:BoundField DataField="TotalAmenazasAceptable" HeaderText="Aceptable" />
        </Columns>
    </asp:GridView></div>
    <div><telerik:ReportViewer ID="rvReporteGraficaRiesgoInherentePorAgente" runat="server" Width="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaRiesgoInherentePorAgente"></telerik:ReportViewer></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
