<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAreasOficinasParaCumplNormas.aspx.vb" Inherits="ZalsaNex.ListarAreasOficinasParaCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAreasOficinasParaCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Cumplimiento por capítulo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Áreas y oficinas auditadas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvAreasYOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idOficinaAuditoria">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerCapitulos" runat="server" CommandName="VER CAPITULOS" CommandArgument='<%# Eval("idOficinaAuditoria") %>' Text="Ver capítulos" CausesValidation="false" />
                    <asp:Label ID="lblCreadaPorUsuario" runat="server" Text='<%# Eval("creadaPorUsuario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="idOficina" HeaderText="Código oficina" />
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte de hallazgos" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
