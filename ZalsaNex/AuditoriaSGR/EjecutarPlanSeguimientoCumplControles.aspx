<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecutarPlanSeguimientoCumplControles.aspx.vb" Inherits="ZalsaNex.EjecutarPlanSeguimientoCumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecutarPlanSeguimientoCumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Ejecución del seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEjecutarSeguimientoAM" runat="server" Text="Ejecutar el seguimiento de las acciones de tratamiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblSeleccionUnaAmenaza" runat="server" Text="Amenaza" /></td>
            <td><asp:DropDownList ID="drpAmenazas" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblEfectividad" runat="server" Text="Efectividad del tratamiento" /></td>
            <td><asp:DropDownList ID="drpEfectividades" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblEstadoRiesgo" runat="server" Text="Estado del riesgo" /></td>
            <td><asp:DropDownList ID="drpEstadosRiesgo" runat="server" /></td></tr>
    </table>
    <asp:Label ID="lblAccionesMejoramiento" runat="server" Text="Acciones de tratamiento" />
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
    <asp:Button ID="btnEstadisticasAT" runat="server" Text="Estadísticas" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
