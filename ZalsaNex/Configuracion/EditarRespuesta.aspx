<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRespuesta.aspx.vb" Inherits="ZalsaNex.EditarRespuesta" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRespuesta" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblBCP" runat="server" Style="display:none" />
    <asp:Label ID="lblidRespuesta" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Respuestas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosMonitoreo" runat="server" Text="Respuestas de las listas de chequeo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblCheck" runat="server" Text="Escriba el texto y la abreviatura de cada respuesta." />
    <asp:GridView ID="gvRespuesta" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valorRespuesta" HeaderText="Valor" />
            <asp:TemplateField HeaderText="Opción">
                <ItemTemplate>
                    <asp:Label ID="lblIdRespuesta" runat="server" Text='<%# Eval("idRespuesta") %>' Style="display:none" />
                    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Text='<%# Eval("idRespuestaEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcion" runat="server" Text='<%# Eval("idDescripcion") %>' Style="display:none" />
                    <asp:TextBox ID="txtTextoRespuesta" runat="server" MaxLength="100" Text='<%# Eval("descripcion") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Abreviatura">
                <ItemTemplate>
                    <asp:Label ID="lblIdDescripcionA" runat="server" Text='<%# Eval("idDescripcionA") %>' Style="display:none" />
                    <asp:TextBox ID="txtAbreviaturaR" runat="server" MaxLength="10" Text='<%# Eval("descripcionA") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
