<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AnalisisHallazgoCumplControl.aspx.vb" Inherits="ZalsaNex.AnalisisHallazgoCumplControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAnalisisHallazgoCumplControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenazaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdHallazgoCumplimientoControl" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados / Hallazgos / Análisis del hallazgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Análisis del hallazgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDatos" runat="server" /><br />
    <asp:Label ID="lblHallazgo" runat="server" Text="Hallazgo" />
    <asp:GridView ID="gvHallazgos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idHallazgoCumplimientoControl" HeaderText="Código" />
            <asp:BoundField DataField="descripcionHallazgo" HeaderText="Hallazgo" />
            <asp:BoundField DataField="detalleHallazgo" HeaderText="Detalle" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblCausasHallazgo" runat="server" Text="Causas del hallazgo (motivos de incumplimiento)" />
    <asp:GridView ID="gvCausasHallazgo" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idMotivoIncumplimientoSgr" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerControles" runat="server" CommandName="VER CONTROLES" CommandArgument='<%# Eval("idMotivoIncumplimientoSgr") %>' Text="Ver controles" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <table>
        <tr><td><asp:Label ID="lblImpacto" runat="server" Text="Impacto" /></td>
            <td><asp:TextBox ID="txtImpacto" runat="server" TextMode="MultiLine" Rows="3" Columns="60" MaxLength="1000" />
                <asp:CustomValidator ID="cvImpacto" runat="server" ControlToValidate="txtImpacto" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterImpacto" runat="server" Text="Máximo 1000 caracteres." /></td></tr>
        <tr><td><asp:Label ID="lblValorImpacto" runat="server" Text="Nivel del impacto" /></td>
            <td><asp:DropDownList ID="drpImpacto" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblRecomendacion" runat="server" Text="Recomendación" /></td>
            <td><asp:TextBox ID="txtRecomendacion" runat="server" TextMode="MultiLine" Rows="3" Columns="60" MaxLength="1000" />
                <asp:CustomValidator ID="cvRecomendcion" runat="server" ControlToValidate="txtRecomendacion" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterRecomendacion" runat="server" Text="Máximo 1000 caracteres." /></td></tr>
        <tr><td><asp:Label ID="lblPrioridad" runat="server" Text="Prioridad" /></td>
            <td><asp:DropDownList ID="drpPrioridad" runat="server" /></td></tr>
    </table>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
