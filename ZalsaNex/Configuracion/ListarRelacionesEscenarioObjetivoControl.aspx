<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRelacionesEscenarioObjetivoControl.aspx.vb" Inherits="ZalsaNex.ListarRelacionesEscenarioObjetivoControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRelacionesEscenarioObjetivoControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta1" runat="server" Text="Configuración / Elementos SGR / Escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblRuta2" runat="server" Text="Configuración / Elementos SGR / Escenarios de TI" Visible="false" />
    <asp:Label ID="lblRuta3" runat="server" Text="Configuración / Elementos SGR / Escenarios de IT" Visible="false" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblRelEscAplicacionObjCtrl" runat="server" Text="Objetivos de control de los escenarios de aplicación" Visible="false" />
    <asp:Label ID="lblRelEscTIObjCtrl" runat="server" Text="Objetivos de control de los escenarios de TI" Visible="false" />
    <asp:Label ID="lblRelEscITObjCtrl" runat="server" Text="Objetivos de control de los escenarios de IT" Visible="false" />
    <asp:Label ID="lblRelEscObjCtrl" runat="server" Text="Objetivos de control de los escenarios" Visible="false" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblEscenario" runat="server" Text="Escenario" /><br />
    <asp:Label ID="lblDescripcionEscenario" runat="server" Text="" /><br />
    <asp:Label ID="lblNoRelacion" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaRelEscenarioObjetivo" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEscenarioObjetivo" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminarRelacion" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idEscenarioObjetivo") %>' Text="Eliminar relación" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEstablecerRelacion" runat="server" Text="Establecer relación" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
