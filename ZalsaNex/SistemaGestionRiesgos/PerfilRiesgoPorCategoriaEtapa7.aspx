<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRiesgoPorCategoriaEtapa7.aspx.vb" Inherits="ZalsaNex.PerfilRiesgoPorCategoriaEtapa7" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRiesgoPorCategoriaEtapa7" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Perfil de riesgo residual por categoría" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblPerfilRiespoCategoria" runat="server" Text="Perfil de riesgo residual por categoría de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvPerfilRICategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay categorías evaluadas en el monitoreo actual.">
        <Columns>
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Código" />
            <asp:TemplateField HeaderText="Categoría de riesgo">
                <ItemTemplate>
                    <asp:Label ID="lblDescripcionCategoria" runat="server" Text='<%# Eval("descripcionCategoria") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="TotalAmenazas" HeaderText="Total amenazas" />
            <asp:BoundField DataField="TotalAmenazasMuyAlto" />
            <asp:BoundField DataField="TotalAmenazasGrave" />
            <asp:BoundField DataField="TotalAmenazasAlto" />
            <asp:BoundField DataField="TotalAmenazasAceptable" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="significadoProteccion" HeaderText="Significado" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="significadoRiesgo" HeaderText="Significado" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEstudioCategoria") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosCategoria" runat="server" Text="Amenazas de la categoría por área" /><br />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="descripcion" HeaderText="Área organizacional" />
            <asp:BoundField DataField="porcentajePE" HeaderText="Protección existente (%)" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Significado" />
            <asp:BoundField DataField="porcentajeRR" HeaderText="Riesgo residual (%)" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Significado" />
        </Columns>
    </asp:GridView>
    <asp:LinkButton ID="lnkPERR" runat="server" Text="Protección existente y riesgo residual" CausesValidation="false" />
    <asp:LinkButton ID="lnkPerfilRiesgo" runat="server" Text="Perfil de riesgo" CausesValidation="false" />
    <telerik:ReportViewer ID="rvReporteGraficaPEyRRPorCategoria" runat="server" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPEyRRPorCategoria" />
    <telerik:ReportViewer ID="rvReporteGraficaPerfilRiesgoPorCategoria" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaPerfilRiesgoPorCategoria" />
    <asp:Button ID="AmenazaRangoNivel" runat="server" Text="Ver amenazas por rango y nivel" CausesValidation="false" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
