<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarFrecuenciaEjecucionControl.aspx.vb" Inherits="ZalsaNex.ListarFrecuenciaEjecucionControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarFrecuenciaEjecucionControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    Configuración &gt; Elementos SGR &gt; Frecuencias de ejecución de controles<br />
    Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" />
    <h2>Frecuencias de ejecución de controles</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoFrecuencia" runat="server" Visible="false" />
    <asp:GridView ID="gvListaFrecuencias" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idFrecuenciaAplicacion" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valorFrecuencia" HeaderText="Valor" />
            <asp:BoundField DataField="nombreFrecuencia" HeaderText="Frecuencia" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idFrecuenciaAplicacion") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idFrecuenciaAplicacion") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar la frecuencia?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnAgregarFrecuencia" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
