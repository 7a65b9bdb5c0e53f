<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarParametrosControles.aspx.vb" Inherits="ZalsaNex.EditarParametrosControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarParametrosControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Parámetros de controles" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Parámetros de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <h3>Clases de control</h3>
    <asp:GridView ID="gvClase" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="texto" HeaderText="Clase" />
            <asp:TemplateField HeaderText="Valor">
                <ItemTemplate>
                    <asp:Label ID="lblIdClase" runat="server" Text='<%# Eval("idClase") %>' Style="display:none" />
                    <asp:TextBox ID="txtValorClase" runat="server" MaxLength="10" Text='<%# Eval("valorClase") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3>Efectividad de los controles</h3>
    <asp:GridView ID="gvEfectividad" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Efectividad del control">
                <ItemTemplate>
                    <asp:Label ID="lblIdEfectividadControl" runat="server" Text='<%# Eval("idEfectividadControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoEfectividad" runat="server" MaxLength="100" Text='<%# Eval("texto") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Valor">
                <ItemTemplate>
                    <asp:TextBox ID="txtValorEfectividad" runat="server" MaxLength="10" Text='<%# Eval("valorEfectividad") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
