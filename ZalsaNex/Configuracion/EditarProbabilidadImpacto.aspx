<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarProbabilidadImpacto.aspx.vb" Inherits="ZalsaNex.EditarProbabilidadImpacto" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarProbabilidadImpacto" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidProbabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblidprobabilidadEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidImpacto" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Probabilidad e impacto" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Probabilidad e impacto" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <h3><asp:Label ID="lblProbabilidad" runat="server" Text="Probabilidad" /></h3>
    <asp:GridView ID="gvProbabilidad" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valorProbabilidad" HeaderText="Valor" />
            <asp:TemplateField HeaderText="Probabilidad">
                <ItemTemplate>
                    <asp:Label ID="lblIdProbabilidadEmpresa" runat="server" Text='<%# Eval("idProbabilidadEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoProbabilidad" runat="server" MaxLength="100" Text='<%# Eval("texto") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblImpacto" runat="server" Text="Impacto" /></h3>
    <asp:GridView ID="gvImpacto" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valorImpacto" HeaderText="Valor" />
            <asp:TemplateField HeaderText="Impacto">
                <ItemTemplate>
                    <asp:Label ID="lblIdImpactoEmpresa" runat="server" Text='<%# Eval("idImpactoEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoImpacto" runat="server" MaxLength="100" Text='<%# Eval("texto") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
