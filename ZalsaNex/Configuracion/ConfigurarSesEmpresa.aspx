<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConfigurarSesEmpresa.aspx.vb" Inherits="ZalsaNex.ConfigurarSesEmpresa" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConfigurarSesEmpresa" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <h2>Sesiones simultáneas por empresa</h2>
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:GridView ID="gvLista" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEmpresa" HeaderText="Id" />
            <asp:BoundField DataField="nombreEmpresa" HeaderText="Empresa" />
            <asp:TemplateField HeaderText="Sesiones simultáneas">
                <ItemTemplate>
                    <asp:TextBox ID="txtCantidadSesiones" runat="server" Text='<%# Eval("ses") %>' MaxLength="5" Columns="5" />
                    <asp:RegularExpressionValidator ID="revCantidadSesiones" runat="server" ControlToValidate="txtCantidadSesiones" ValidationExpression="\d+" ErrorMessage="La cantidad de sesiones debe ser un número entero." Text="*" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:ValidationSummary ID="vsSesiones" runat="server" CssClass="error" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
