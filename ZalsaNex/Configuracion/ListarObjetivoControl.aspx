<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarObjetivoControl.aspx.vb" Inherits="ZalsaNex.ListarObjetivoControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarObjetivoControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    Configuración / Elementos SGR / Objetivos de control<br />
    Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <h2>Objetivos de control</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoObjetivo" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaObjetivo" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idObjetivo" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
            <asp:BoundField DataField="detalleObjetivo" HeaderText="Detalle" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idObjetivo") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idObjetivo") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnAgregarObjetivo" runat="server" Text="Agregar objetivo de control" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
