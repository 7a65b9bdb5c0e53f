<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerCumplimientoControlesPorAmenaza.aspx.vb" Inherits="ZalsaNex.VerCumplimientoControlesPorAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerCumplimientoControlesPorAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados / Cumplimiento por amenaza" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Cumplimiento de los controles por amenaza" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosOficina" runat="server" Text="Amenazas de la oficina y su protección existente según la auditoría" />
    <asp:GridView ID="gvAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioAmenazaAuditoria">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="proteccionExistenteMonitoreo" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
            <asp:TemplateField HeaderText="Hallazgos">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerHallazgos" runat="server" CommandName="VER HALLAZGOS" CommandArgument='<%# Eval("idEstudioAmenazaAuditoria") %>' Text="Ver hallazgos" CausesValidation="false" />
                    <asp:Label ID="lblTieneHallazgo" runat="server" Text='<%# Eval("tieneHallazgo") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
