<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarControlesDelEstudio.aspx.vb" Inherits="ZalsaNex.ListarControlesDelEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarControlesDelEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Definir las especificaciones de los controles" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.4" /></div>
    <div><asp:Label ID="lblControlesEstudio" runat="server" Text="Controles del estudio" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblNoControles" runat="server" Visible="false" CssClass="mensaje" Text="El estudio no tiene controles identificados." /></div>
    <div><asp:GridView ID="gvControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="estado" HeaderText="Especificado" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEspecificar" runat="server" CommandName="ESPECIFICAR" CommandArgument='<%# Eval("idEstudioControl") %>' Text="Especificaciones" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
