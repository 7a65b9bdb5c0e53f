<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelacionActividadRequerimiento.aspx.vb" Inherits="ZalsaNex.EstablecerRelacionActividadRequerimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelacionActividadRequerimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" />
    <asp:Label ID="lblNoRequerimiento" runat="server" Visible="false" />
    <asp:Label ID="lblRelacionExito" runat="server" />
    <asp:GridView ID="gvListaRequerimientos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idRequerimientoBcp" HeaderText="Código" />
                <asp:BoundField DataField="descripcionRequerimiento" HeaderText="Requerimiento" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEstablecer" runat="server" CommandName="ESTABLECER RELACION" CommandArgument='<%# Eval("idRequerimientoBcp") %>' Text="Relacionar" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
