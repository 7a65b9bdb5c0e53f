<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="InformeAuditoriaParteA.aspx.vb" Inherits="ZalsaNex.InformeAuditoriaParteA" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cInformeAuditoriaParteA" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de controles / Informe de auditoría" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Informe de la auditoría de cumplimiento de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblObjAud" runat="server" Text="Objetivos de la auditoría" />
    <asp:GridView ID="gvObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="descripcionObjetivoAud" HeaderText="Objetivo" />
            <asp:BoundField DataField="detalleObjetivoAud" HeaderText="Detalle" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblAlcanceAud" runat="server" Text="Alcance de la auditoría" /><br />
    <asp:TextBox ID="txtAlcanceAud" runat="server" TextMode="MultiLine" Rows="3" Columns="80" ReadOnly="true" /><br />
    <asp:Label ID="lblProceso" runat="server" Text="Estudio auditado:" />
    <asp:Label ID="lblNombreProceso" runat="server" /><br />
    <asp:Label ID="lblAlcanceAreas" runat="server" Text="Cumplimiento de los controles por área" />
    <asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idArea" HeaderText="Código" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="proteccionExistenteMonitoreo" HeaderText="Cumplimiento (%)" DataFormatString="{0:0.##}" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:BoundField DataField="riesgoResidual" HeaderText="Riesgo residual" />
        </Columns>
    </asp:GridView>
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente &gt;&gt;" CausesValidation="false" /><br />
    <asp:Button ID="btnReporte" runat="server" Text="Informe de auditoría" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
