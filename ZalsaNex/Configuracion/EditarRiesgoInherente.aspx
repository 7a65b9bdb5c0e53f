<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRiesgoInherente.aspx.vb" Inherits="ZalsaNex.EditarRiesgoInherente" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRiesgoInherente" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidProbabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblidImpacto" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Riesgo inherente" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Riesgo antes de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblAbreviaturaRiesgo" runat="server" Text="Matriz de probabilidad (filas) por impacto (columnas)" /><br />
    <asp:Label ID="lblEstandar" runat="server" />
    <asp:GridView ID="gvRiesgo" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:GridView ID="gvRiesgoAntesControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Nivel">
                <ItemTemplate>
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <%# Eval("valorRiesgoInherente") %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Riesgo">
                <ItemTemplate>
                    <asp:Label ID="lblIdRiesgoInherenteEmpresa" runat="server" Text='<%# Eval("idRiesgoInherenteEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:Label ID="lblIdRiesgo" runat="server" Text='<%# Eval("idRiesgo") %>' Style="display:none" />
                    <asp:TextBox ID="txtRiesgo" runat="server" MaxLength="100" Text='<%# Eval("descripcion") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
