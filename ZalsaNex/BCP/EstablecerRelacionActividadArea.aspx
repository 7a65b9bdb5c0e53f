<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelacionActividadArea.aspx.vb" Inherits="ZalsaNex.EstablecerRelacionActividadArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelacionActividadArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" />
    <asp:Label ID="lblNoArea" runat="server" Visible="false" />
    <asp:Label ID="lblRelacionExito" runat="server" />
    <asp:GridView ID="gvListaAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idArea" HeaderText="Id" />
                <asp:BoundField DataField="nombreArea" HeaderText="Área" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEstablecerrelacion" runat="server" CommandName="ESTABLECERRELACION" CommandArgument='<%# Eval("idArea") %>' Text="Relacionar" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
