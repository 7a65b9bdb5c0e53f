<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarMacroprocesos.aspx.vb" Inherits="ZalsaNex.ListarMacroprocesos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarMacroprocesos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblListadoMacroprocesos" runat="server" Text="Macroprocesos" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblNoMacroproceso" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaMacroprocesos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idMacroproceso">
        <Columns>
            <asp:BoundField DataField="idMacroproceso" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionMacroproceso" HeaderText="Macroproceso" />
            <asp:BoundField DataField="detalleMacroproceso" HeaderText="Detalle" />
            <asp:BoundField DataField="responsable" HeaderText="Responsable" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMacroproceso") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMacroproceso") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAgregarMacroproceso" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
