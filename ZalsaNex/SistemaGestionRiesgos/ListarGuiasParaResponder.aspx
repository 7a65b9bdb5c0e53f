<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarGuiasParaResponder.aspx.vb" Inherits="ZalsaNex.ListarGuiasParaResponder" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarGuiasParaResponder" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Responder" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblContestarGuia" runat="server" Text="Responder las guías de autoaseguramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblSeleccionResponderReporte" runat="server" Text="Seleccione la oficina cuya guía desea responder." />
    <asp:GridView ID="gvAreasYOficinasMonitoreo" runat="server" AutoGenerateColumns="false" Visible="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idArea" HeaderText="Código área" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
            <asp:BoundField DataField="idOficina" HeaderText="Código oficina" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
            <asp:TemplateField HeaderText="Respondida">
                <ItemTemplate>
                    <asp:Label ID="lblRespondida" runat="server" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" />
                    <asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idEstudioOficina") %>' Text="Responder" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
