<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionAmenazaAsociadaEvento.aspx.vb" Inherits="ZalsaNex.SeleccionAmenazaAsociadaEvento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionAmenazaAsociadaEvento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Amenaza del evento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblRelacionAmenazaEvento" runat="server" Text="Seleccione la amenaza que se materializó en el evento" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblNoAmenaza" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="relacion" Text="Amenazas de la categoría" /><asp:ListItem Value="amenaza" Text="Amenazas materializadas" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda." Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Texto a buscar" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" ValidationGroup="Buscar" Text="Buscar" />
    <asp:Label ID="lblNoAmenazaCategoria" runat="server" Text="" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><input type="radio" name="rbtSeleccionAmenaza" value="<%# Eval("idAmenaza") %>" <%# Eval("seleccionada") %> /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idAmenaza" HeaderText="Id" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Eventos" Visible="false"><ItemTemplate><asp:LinkButton ID="lnkVer" runat="server" CausesValidation="false" CommandName="VER" CommandArgument='<%# Eval("idAmenaza") %>' Text="Ver" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnMantenimientoAmenaza" runat="server" CausesValidation="false" Text="Amenazas" />
    <asp:Button ID="btnAceptar" runat="server" CausesValidation="false" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
