<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarTipoPerdida.aspx.vb" Inherits="ZalsaNex.ListarTipoPerdida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarTipoPerdida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Tipos de pérdida" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Tipos de pérdida" /><br />
    <asp:Label ID="lblListadoProductos" runat="server" Text="Listado de tipos de pérdida" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoTipoPerdida" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaTipoPerdidas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionTipo" HeaderText="Tipo de pérdida" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idTipoPerdida") %>' Text="Editar" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
