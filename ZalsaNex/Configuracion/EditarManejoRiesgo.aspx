<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarManejoRiesgo.aspx.vb" Inherits="ZalsaNex.EditarManejoRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarManejoRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidAlternativa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Manejo del riesgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Alternativas de manejo del riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblAlternativaR" runat="server" Text="Escriba el texto de cada alternativa de tratamiento del riesgo." />
    <asp:GridView ID="gvAlternativaRiesgo" runat="server" AutoGenerateColumns="false" DataKeyNames="idAlternativa" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Alternativa">
                <ItemTemplate>
                    <asp:Label ID="lblIdAlternativa" runat="server" Text='<%# Eval("idAlternativa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoAlternativa" runat="server" MaxLength="200" Width="400px" Text='<%# Eval("Alternativa") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
