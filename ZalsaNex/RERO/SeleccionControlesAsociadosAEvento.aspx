<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionControlesAsociadosAEvento.aspx.vb" Inherits="ZalsaNex.SeleccionControlesAsociadosAEvento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionControlesAsociadosAEvento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Controles del evento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblRelacionAmenazaEvento" runat="server" Text="Seleccione los controles que debían evitar el evento" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Text="" /><br />
    <asp:Label ID="lblNoControl" runat="server" Visible="false" Text="El evento no tiene controles." /><br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="relacion" Text="Controles de la amenaza" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:Label ID="lblNoAmenazaControl" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="El código no es válido." /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkControl" runat="server" /><asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Visible="false" /><asp:Label ID="lblIdEventoControl" runat="server" Text='<%# Eval("idEventoControl") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idControl" HeaderText="Id" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnMantenimientoControl" runat="server" CausesValidation="false" Text="Controles" />
    <asp:Button ID="btnAceptar" runat="server" CausesValidation="false" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
