<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarGuiasCumplNormasParaResponder.aspx.vb" Inherits="ZalsaNex.ListarGuiasCumplNormasParaResponder" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarGuiasCumplNormasParaResponder" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de normas / Responder guías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guías de cumplimiento de normas por responder" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionResponderReporte" runat="server" Text="Elija la oficina cuya guía desea responder" />
    <asp:GridView ID="gvAreasYOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idOficinaAuditoria">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idOficinaAuditoria") %>' Text="Responder" CausesValidation="false" />
                    <asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="idOficina" HeaderText="Código oficina" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:TemplateField HeaderText="Respondida">
                <ItemTemplate><asp:Label ID="lblRespondida" runat="server" /></ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
