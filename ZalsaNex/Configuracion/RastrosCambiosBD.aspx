<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="RastrosCambiosBD.aspx.vb" Inherits="ZalsaNex.RastrosCambiosBD" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cRastrosCambiosBD" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblRastrosCambios" runat="server" Text="Pistas de auditoría" /></h2>
    <asp:Label ID="lblSeleccionRastros" runat="server" Text="Seleccione los cambios que desea consultar." />
    <table id="tblOpcionesRastros" runat="server">
        <tr><td><asp:ImageButton ID="imgPistasAuditoria" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlPistasAuditoria" runat="server" Text="Cambios en la configuración de la empresa" /></td>
            <td><asp:Label ID="lblPistasAuditoria" runat="server" Text="Áreas, cargos, funcionarios y zonas geográficas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgPistasAuditoriaEstudio" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlPistasAuditoriaEstudio" runat="server" Text="Cambios en los estudios de riesgo" /></td>
            <td><asp:Label ID="lblPistasAuditoriaEstudio" runat="server" Text="Elementos de un estudio de riesgo" /></td></tr>
    </table>
    <table id="tblEstudios" runat="server" visible="false">
        <tr><td><asp:Label ID="lblEstudios" runat="server" Text="Estudios de la empresa" />
                <asp:Label ID="lblNoEstudio" runat="server" Visible="false" />
                <asp:GridView ID="gvListaEstudios" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idEstudio" CssClass="grilla">
                    <Columns>
                        <asp:BoundField DataField="nombreEstudio" HeaderText="Estudio" />
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:LinkButton ID="lnkConsultar" runat="server" CommandName="CONSULTAR" CommandArgument='<%# Eval("idEstudio") %>' Text="Consultar cambios" />
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
