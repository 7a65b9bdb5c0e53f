<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarGuiasBcpParaResponder.aspx.vb" Inherits="ZalsaNex.ListarGuiasBcpParaResponder" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarGuiasBcpParaResponder" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionResponderReporte" runat="server" Text="Seleccion Responder Reporte" />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idOficina") %>' Text="Responder" /><asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:BoundField DataField="idOficina" HeaderText="Id oficina" />
            <asp:TemplateField HeaderText="Respondida"><ItemTemplate><asp:Label ID="lblRespondida" runat="server" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
