<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AnalisisEventoOperativo.aspx.vb" Inherits="ZalsaNex.AnalisisEventoOperativo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAnalisisEventoOperativo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblCategoria" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblEventoConProceso" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblEventoConAmenaza" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblEventoActivo" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Proceso y amenaza" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblAnalisisEvento" runat="server" Text="Proceso, amenaza, controles y vulnerabilidades" /><br />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosEstudio" runat="server" Text="" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblProceso" runat="server" Text="Proceso" /><br />
    <asp:DropDownList ID="drpProceso" runat="server" />
    <asp:Button ID="btnGuardar" runat="server" CausesValidation="false" Text="Guardar" />
    <asp:Button ID="btnMantenimientoProceso" runat="server" CausesValidation="false" Text="Procesos" />
    <asp:Label ID="lblAmenaza" runat="server" Text="Amenaza" /><br />
    <asp:Button ID="btnSeleccionarAmenaza" runat="server" CausesValidation="false" Text="Seleccionar amenaza" />
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" Text="" /><br />
    <asp:Button ID="btnVerAmenaza" runat="server" Visible="false" CausesValidation="false" Text="Ver amenaza" />
    <asp:Label ID="lblControles" runat="server" Text="Controles" /><br />
    <asp:Button ID="btnSeleccionControl" runat="server" Visible="false" CausesValidation="false" Text="Seleccionar controles" />
    <asp:Label ID="lblNoControl" runat="server" Visible="false" Text="El evento no tiene controles." /><br />
    <asp:RadioButtonList ID="rbtnControles" runat="server" AutoPostBack="true" RepeatDirection="Horizontal"><asp:ListItem Value="Si" Text="Sí" /><asp:ListItem Value="No" Text="No" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvControles" runat="server" ControlToValidate="rbtnControles" ErrorMessage="Indique si los controles se cumplieron." Display="Dynamic" />
    <asp:Label ID="lblSeleccionControles" runat="server" Text="¿Se cumplieron los controles?" /><br />
    <asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkControl" runat="server" /><asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Visible="false" /><asp:Label ID="lblIdEventoControl" runat="server" Text='<%# Eval("idEventoControl") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardarControl" runat="server" Text="Guardar controles" />
    <asp:Label ID="lblVulnerabilidades" runat="server" Text="Vulnerabilidades" /><br />
    <asp:Button ID="btnSeleccionVulnerabilidad" runat="server" CausesValidation="false" Text="Seleccionar vulnerabilidades" />
    <asp:Label ID="lblNoVulnerabilidad" runat="server" Visible="false" Text="El evento no tiene vulnerabilidades." /><br />
    <asp:GridView ID="gvListaVulnerabilidades" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkVulnerabilidad" runat="server" /><asp:Label ID="lblIdVulnerabilidad" runat="server" Text='<%# Eval("idVulnerabilidad") %>' Visible="false" /><asp:Label ID="lblIdEventoVulnerabilidad" runat="server" Text='<%# Eval("idEventoVulnerabilidad") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Vulnerabilidad" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardarVulnerabilidad" runat="server" CausesValidation="false" Text="Guardar vulnerabilidades" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
