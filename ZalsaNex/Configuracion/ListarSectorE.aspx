<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarSectorE.aspx.vb" Inherits="ZalsaNex.ListarSectorE" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarSectorE" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lbSectorE" runat="server" Text="" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="" /></td><td><asp:Label ID="lblNombreE" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblListadoSectorE" runat="server" Text="Sectores económicos" /></h2>
    <asp:GridView ID="gvListaSectorE" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idSector" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="nombreSector" HeaderText="Sector" />
            <asp:BoundField DataField="descripcionSector" HeaderText="Descripción" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idSector") %>' Text="Editar" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
