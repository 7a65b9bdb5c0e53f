<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Backups.aspx.vb" Inherits="ZalsaNex.Backups" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cBackups" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <table><tr><td><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <h2>Copias de seguridad de la base de datos</h2>
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblError" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Style="display:none" />
    <p><asp:Label ID="lblInformacionBackup" runat="server" Text="Genera una copia de seguridad completa de la base de datos en la carpeta de copias del servidor." /></p>
    <table>
        <tr><td><asp:Label ID="lblCometarioBackup" runat="server" Text="Comentario:" /></td>
            <td><asp:TextBox ID="txtcomentario" runat="server" MaxLength="200" Columns="60" /></td></tr>
    </table>
    <asp:Button ID="btnGuardar" runat="server" Text="Generar copia" />
    <h3><asp:Label ID="lblHistorialBackups" runat="server" Text="Historial de copias" /></h3>
    <asp:GridView ID="gvListaBackups" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="DescripcionBackup" HeaderText="Archivo" />
            <asp:BoundField DataField="fecha" HeaderText="Fecha" />
            <asp:BoundField DataField="comentarios" HeaderText="Comentarios" />
            <asp:BoundField DataField="Usuario" HeaderText="Usuario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkDescargar" runat="server" CommandName="DESCARGAR" CommandArgument='<%# Eval("idBackup") %>' Text="Descargar" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnRegresar" runat="server" Text="Volver" />
</asp:Content>
