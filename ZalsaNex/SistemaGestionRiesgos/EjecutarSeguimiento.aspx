<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecutarSeguimiento.aspx.vb" Inherits="ZalsaNex.EjecutarSeguimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecutarSeguimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaCuatro" runat="server" Text="Etapa 4 &gt; Plan de manejo del riesgo residual &gt; Ejecutar el seguimiento" Visible="false" />
    <asp:Label ID="lblRutaSiete" runat="server" Text="Etapa 7 &gt; Monitoreo y control &gt; Ejecutar el seguimiento" Visible="false" /><br />
    Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    Estudio: <asp:Label ID="lblNombreEstudio" runat="server" />
    <h2>Ejecutar el seguimiento de las acciones de tratamiento</h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td>Escenario</td>
            <td><asp:DropDownList ID="drpEscenarios" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td>Amenaza</td>
            <td><asp:DropDownList ID="drpAmenazas" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td>Efectividad del tratamiento</td>
            <td><asp:DropDownList ID="drpEfectividades" runat="server" /></td></tr>
        <tr><td>Estado del riesgo</td>
            <td><asp:DropDownList ID="drpEstadosRiesgo" runat="server" /></td></tr>
    </table>
    <asp:Label ID="lblNoInfo" runat="server" Text="No existen amenazas en el plan para este escenario." Visible="false" />
    <asp:GridView ID="gvListaAcciones" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="fechaCompromiso" HeaderText="Fecha de compromiso" DataFormatString="{0:d}" />
            <asp:BoundField DataField="fechaSeguimiento" HeaderText="Fecha de seguimiento" DataFormatString="{0:d}" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkSeleccionarEstado" runat="server" CommandName="SELECCIONAR_ESTADO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text="Estado" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnEstadisticasAT" runat="server" Text="Estadísticas" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
