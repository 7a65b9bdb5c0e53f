<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRelacionesRequerimientosEscenarios.aspx.vb" Inherits="ZalsaNex.ListarRelacionesRequerimientosEscenarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRelacionesRequerimientosEscenarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" />
    <asp:Label ID="lblNoRelacion" runat="server" />
    <asp:GridView ID="gvListaRelReqActividad" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
            <Columns>
                <asp:BoundField DataField="idRequerimientoBcp" HeaderText="Código" />
                <asp:BoundField DataField="descripcionRequerimiento" HeaderText="Requerimiento" />
                <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idRequerimientoBcp") %>' Text="Eliminar relación" OnClientClick="return confirm('¿Desea eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
            </Columns>
        </asp:GridView>
    <asp:Button ID="btnEstablecerRelacion" runat="server" Text="Establecer Relacion" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
