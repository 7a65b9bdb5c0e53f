<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarOficinasDeAuditoria.aspx.vb" Inherits="ZalsaNex.ListarOficinasDeAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarOficinasDeAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados / Cumplimiento por amenaza" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Oficinas auditadas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvAreasYOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioOficinaAuditoria">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAmenazas" runat="server" CommandName="VER AMENAZAS" CommandArgument='<%# Eval("idEstudioOficinaAuditoria") %>' Text="Ver amenazas" CausesValidation="false" />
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
