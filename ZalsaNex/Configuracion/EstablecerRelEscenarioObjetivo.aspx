<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelEscenarioObjetivo.aspx.vb" Inherits="ZalsaNex.EstablecerRelEscenarioObjetivo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelEscenarioObjetivo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEstablecerRelEscenarioObjetivo" runat="server" Text="Establecer relación escenario - objetivo de control" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblRelacionExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblEscenario" runat="server" Text="Escenario" /><br />
    <asp:Label ID="lblDescripcionEscenario" runat="server" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoObjetivo" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaObjetivo" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idObjetivo" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
            <asp:BoundField DataField="detalleObjetivo" HeaderText="Detalle" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEstablecerRelacion" runat="server" CommandName="ESTABLECER RELACION" CommandArgument='<%# Eval("idObjetivo") %>' Text="Establecer relación" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal" ValidationGroup="Buscar"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda" Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio de búsqueda" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
