<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarCostosControles.aspx.vb" Inherits="ZalsaNex.ListarCostoControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarCostoControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblListaCostoControles" runat="server" Text="Rangos de costo de los controles" /><br />
    <asp:Label ID="lblIdCostoControl" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:GridView ID="gvListaCostoControl" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCosto">
        <Columns>
            <asp:BoundField DataField="valor" HeaderText="Valor" />
            <asp:BoundField DataField="significadoCosto" HeaderText="Costo" />
            <asp:TemplateField HeaderText="Descripción"><ItemTemplate><%# Eval("descripcionCosto") %></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:HyperLink ID="hlEditar" runat="server" Text="Editar rango" NavigateUrl='<%# "EditarCostoControles.aspx?IdFactorCostoControl=" & Eval("idCosto") & "&IdEmpresa=" & Request("IdEmpresa") %>' /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
