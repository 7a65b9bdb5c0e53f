<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerCumplNormasPorCapitulo.aspx.vb" Inherits="ZalsaNex.VerCumplNormasPorCapitulo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerCumplNormasPorCapitulo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Cumplimiento por capítulo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Cumplimiento de las normas por capítulo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosOficina" runat="server" />
    <asp:GridView ID="gvCapitulos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCapituloOficinaAuditoria">
        <Columns>
            <asp:BoundField DataField="idCapitulo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionCapitulo" HeaderText="Capítulo" />
            <asp:BoundField DataField="proteccionExsistenteAuditoria" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField HeaderText="Hallazgos">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idCapituloOficinaAuditoria") %>' Text="Ver hallazgos" CausesValidation="false" />
                    <asp:Label ID="lblTieneHallazgo" runat="server" Text='<%# Eval("tieneHallazgo") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
