<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionVulnerabilidadesAsociadasAEvento.vb" Inherits="ZalsaNex.SeleccionVulnerabilidadesAsociadasAEvento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionVulnerabilidadesAsociadasAEvento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Vulnerabilidades del evento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Seleccione las vulnerabilidades del evento" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblNoVulnerabilidad" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblSelCriterio" runat="server" Text="" /><br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="identificador" Text="Identificador" /><asp:ListItem Value="descripcion" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:Label ID="lblNoAmenazaVulnerabilidad" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaVulnerabilidades" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkVulnerabilidad" runat="server" /><asp:Label ID="lblIdVulnerabilidad" runat="server" Text='<%# Eval("idVulnerabilidad") %>' Visible="false" /><asp:Label ID="lblIdEventoVulnerabilidad" runat="server" Text='<%# Eval("idEventoVulnerabilidad") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idVulnerabilidad" HeaderText="Id" />
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Vulnerabilidad" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnMantenimientoVulnerabilidad" runat="server" CausesValidation="false" Text="Vulnerabilidades" />
    <asp:Button ID="btnAceptar" runat="server" CausesValidation="false" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
