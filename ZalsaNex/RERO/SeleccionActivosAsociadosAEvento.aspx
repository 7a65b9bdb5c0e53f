<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionActivosAsociadosAEvento.aspx.vb" Inherits="ZalsaNex.SeleccionActivosAsociadosAEvento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionActivosAsociadosAEvento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Activos del evento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Seleccione los activos impactados por el evento" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="identificador" Text="Identificador" /><asp:ListItem Value="descripcion" Text="Nombre" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Escriba el texto a buscar." Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" Text="*" /><br />
    <asp:Label ID="lblNoActivo" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaActivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkActivo" runat="server" /><asp:Label ID="lblIdActivo" runat="server" Text='<%# Eval("idActivo") %>' Visible="false" /><asp:Label ID="lblIdEventoActivo" runat="server" Text='<%# Eval("idEventoActivo") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idActivo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionActivo" HeaderText="Activo" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnMantenimientoActivo" runat="server" CausesValidation="false" Text="Activos" />
    <asp:Button ID="btnAceptar" runat="server" CausesValidation="false" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
