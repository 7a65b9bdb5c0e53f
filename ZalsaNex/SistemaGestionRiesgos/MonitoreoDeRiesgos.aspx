<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MonitoreoDeRiesgos.aspx.vb" Inherits="ZalsaNex.MonitoreoDeRiesgos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMonitoreoDeRiesgos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMonitoreoDeRiesgos" runat="server" Text="Monitoreo de riesgos" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblFechaNoValida" runat="server" Visible="false" Text="La fecha del monitoreo no puede ser anterior a hoy." CssClass="error" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table id="tblAbrirNuevoMonitoreo" runat="server" visible="false">
        <tr><td><asp:Label ID="lblAbrirNuevoMonitoreo" runat="server" Text="Abrir nuevo monitoreo, fecha:" /></td>
            <td><asp:DropDownList ID="drpFechaMonitoreo" runat="server" AutoPostBack="true" />
                <asp:Calendar ID="cdFechaAperMonitoreo" runat="server" Visible="false" /></td>
            <td><asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
                <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></td></tr>
    </table>
    <table>
        <tr><td id="tdMonitoreoActual" runat="server" visible="false">
            <asp:Label ID="lblFechaAperturaMonitoreo" runat="server" Text="Fecha de apertura del monitoreo:" />
            <asp:Label ID="lblFechaMonitoreo" runat="server" />
            <ol class="etapas">
                <li><uc:BotonActividadProceso ID="bapConsultaMonitoreo" runat="server" /></li>
                <li><uc:BotonActividadProceso ID="bapGuiasMonitoreo" runat="server" /></li>
                <li><uc:BotonActividadProceso ID="bapValorarPEyRR" runat="server" /></li>
                <li><uc:BotonActividadProceso ID="bapPlanMejoramiento" runat="server" /></li>
                <li><uc:BotonActividadProceso ID="bapSeguimiento" runat="server" /></li>
            </ol>
        </td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
