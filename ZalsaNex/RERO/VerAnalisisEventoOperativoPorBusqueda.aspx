<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAnalisisEventoOperativoPorBusqueda.aspx.vb" Inherits="ZalsaNex.VerAnalisisEventoOperativoPorBusqueda" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAnalisisEventoOperativoPorBusqueda" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativoConsulta" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblCategoria" runat="server" Style="display:none" Text="" />
    <asp:Label ID="lblEventoConProceso" runat="server" Style="display:none" Text="" />
    <asp:Label ID="lblEventoConAmenaza" runat="server" Style="display:none" Text="" />
    <asp:Label ID="lblEventoActivo" runat="server" Style="display:none" Text="" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Eventos por amenaza &gt; Proceso y amenaza" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento consultado" /><br />
    <asp:Label ID="lblAnalisisEvento" runat="server" Text="Proceso, amenaza, controles y vulnerabilidades" /><br />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosEstudio" runat="server" Visible="false" Text="" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblProceso" runat="server" Text="Proceso" /><br />
    <asp:DropDownList ID="drpProceso" runat="server" Enabled="false" /><br />
    <asp:Label ID="lblAmenaza" runat="server" Text="Amenaza" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblControles" runat="server" Text="Controles" /><br />
    <asp:Label ID="lblNoControl" runat="server" Visible="false" Text="" /><br />
    <asp:RadioButtonList ID="rbtnControles" runat="server" Enabled="false" RepeatDirection="Horizontal"><asp:ListItem Value="Si" Text="Sí" /><asp:ListItem Value="No" Text="No" /></asp:RadioButtonList>
    <asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Relacionado"><ItemTemplate><asp:CheckBox ID="chkControl" runat="server" Enabled="false" /><asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Visible="false" /><asp:Label ID="lblIdEventoControl" runat="server" Text='<%# Eval("idEventoControl") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblVulnerabilidades" runat="server" Text="Vulnerabilidades" /><br />
    <asp:Label ID="lblNoVulnerabilidad" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaVulnerabilidades" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Relacionada"><ItemTemplate><asp:CheckBox ID="chkVulnerabilidad" runat="server" Enabled="false" /><asp:Label ID="lblIdVulnerabilidad" runat="server" Text='<%# Eval("idVulnerabilidad") %>' Visible="false" /><asp:Label ID="lblIdEventoVulnerabilidad" runat="server" Text='<%# Eval("idEventoVulnerabilidad") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Vulnerabilidad" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
