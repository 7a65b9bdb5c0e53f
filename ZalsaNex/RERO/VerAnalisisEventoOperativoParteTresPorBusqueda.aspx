<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAnalisisEventoOperativoParteTresPorBusqueda.aspx.vb" Inherits="ZalsaNex.VerAnalisisEventoOperativoParteTresPorBusqueda" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAnalisisEventoOperativoParteTresPorBusqueda" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativoConsulta" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblCumplimientoControles" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Eventos por amenaza &gt; Recomendaciones" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento consultado" /><br />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Cargos involucrados y recomendaciones" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosEstudio" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblNoCargo" runat="server" Text="" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCargos" runat="server" Text="Cargos involucrados" /><br />
    <asp:GridView ID="gvListaCargos" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Relacionado"><ItemTemplate><asp:CheckBox ID="chkCargo" runat="server" Enabled="false" /><asp:Label ID="lblIdCargo" runat="server" Text='<%# Eval("idCargo") %>' Visible="false" /><asp:Label ID="lblIdEventoCargo" runat="server" Text='<%# Eval("idEventoCargo") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblControles" runat="server" Text="Cumplimiento de controles" /><br />
    <asp:RadioButtonList ID="rbtnControles" runat="server" Enabled="false" RepeatDirection="Horizontal"><asp:ListItem Value="1" Text="No se cumplieron" /><asp:ListItem Value="2" Text="Se cumplieron" /><asp:ListItem Value="3" Text="Sin evaluar" /></asp:RadioButtonList>
    <asp:Label ID="lblNoControl" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblRecomendaciones" runat="server" Text="Recomendaciones" /><br />
    <asp:TextBox ID="txtRecomendaciones" runat="server" ReadOnly="true" TextMode="MultiLine" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
