<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerSAPE.aspx.vb" Inherits="ZalsaNex.VerSAPE" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerSAPE" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Situación actual de la protección existente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.6" /></div>
    <div><asp:Label ID="lblVerSAPE" runat="server" Text="Situación actual de la protección existente (SAPE)" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionUnaCategoria" runat="server" Text="Seleccione una categoría de riesgo" /></div>
    <div><asp:DropDownList ID="drpCategorias" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblAmenaza" runat="server" Text="Amenazas de la categoría" /></div>
    <div><asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Identificador">
                <ItemTemplate>
                    <%# Eval("idAmenaza") %>
                    <asp:Label ID="lblColorRI" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <asp:Label ID="lblColorRR" runat="server" Text='<%# Eval("colorRR") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:BoundField DataField="valorRiesgoInherente" HeaderText="Valor riesgo inherente" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="valorProteccion" HeaderText="Valor protección" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual de la protección" />
            <asp:BoundField DataField="valorRR" HeaderText="Valor riesgo residual" />
            <asp:BoundField DataField="descripcionRR" HeaderText="Riesgo residual" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblPE" runat="server" Visible="false" Text="Protección existente" /></div>
    <div><asp:Label ID="lblRAC" runat="server" Visible="false" Text="Riesgo antes de controles" /></div>
    <div><asp:GridView ID="gvSemaforo" runat="server" AutoGenerateColumns="true" ShowFooter="true" CssClass="grilla" /></div>
    <div><asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="2" Text="Protección existente y riesgo residual por categoría" />
        <asp:ListItem Value="3" Text="Protección existente y riesgo residual por área" />
        <asp:ListItem Value="4" Text="Protección existente y riesgo residual por escenario" />
        <asp:ListItem Value="5" Text="Protección existente y riesgo residual por amenaza" />
    </asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
