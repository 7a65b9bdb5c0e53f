<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="IngresarPlaneacionSegAccionMejoramiento.aspx.vb" Inherits="ZalsaNex.IngresarPlaneacionSegAccionMejoramiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cIngresarPlaneacionSegAccionMejoramiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblDebeCrearRecordatorio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblDescripcionAccion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Planeación del seguimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Planear el seguimiento de la acción de mejoramiento" /></h2>
    <asp:Label ID="lblInfoGeneral" runat="server" Text="Acción de mejoramiento" />
    <asp:GridView ID="gvAcciones" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAccionMejoramientoAuditoria" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
        </Columns>
    </asp:GridView>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblEncargados" runat="server" Text="Encargados" />
    <table>
        <tr><td colspan="2"><asp:Label ID="lblEncargadoEjecutar" runat="server" Text="Encargado de ejecutar" /></td>
            <td colspan="2"><asp:Label ID="lblEncargadoSupervisar" runat="server" Text="Encargado de supervisar" /></td></tr>
        <tr><td><asp:Label ID="lblAreaOrgEjecutora" runat="server" Text="Área ejecutora" /><asp:Label ID="lblAsterisco" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpAreaOrgEjecutora" runat="server" AutoPostBack="true" /></td>
            <td><asp:Label ID="lblAreaOrgSupervisora" runat="server" Text="Área supervisora" /><asp:Label ID="lblAsterisco2" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpAreaOrgSupervisora" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblCargoEjecutor" runat="server" Text="Cargo ejecutor" /><asp:Label ID="lblAsterisco0" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpCargoEjecutor" runat="server" AutoPostBack="true" /></td>
            <td><asp:Label ID="lblCargoSupervisor" runat="server" Text="Cargo supervisor" /><asp:Label ID="lblAsterisco3" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpCargoSupervisor" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblFuncionarioEjecutor" runat="server" Text="Funcionario ejecutor" /><asp:Label ID="lblAsterisco1" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpFuncionarioEjecutor" runat="server" />
                <asp:RequiredFieldValidator ID="rfvFuncionarioEjecutor" runat="server" ControlToValidate="drpFuncionarioEjecutor" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblFuncionarioEjecutorObligatorio" runat="server" Visible="false" /></td>
            <td><asp:Label ID="lblFuncionarioSupervisor" runat="server" Text="Funcionario supervisor" /><asp:Label ID="lblAsterisco4" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpFuncionarioSupervisor" runat="server" />
                <asp:RequiredFieldValidator ID="rfvFuncionarioSupervisor" runat="server" ControlToValidate="drpFuncionarioSupervisor" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblFuncionarioSupervisorObligatorio" runat="server" Visible="false" /></td></tr>
    </table>
    <asp:Label ID="lblConfiguracionAlertas" runat="server" Text="Configuración de las alertas" /><br />
    <asp:Label ID="lblFechas" runat="server" Text="Fechas" />
    <table>
        <tr><td><asp:Label ID="lblFechaCompromiso" runat="server" Text="Fecha de compromiso" /><asp:Label ID="lblAsterisco5" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtFechaCompromiso" runat="server" />
                <asp:Button ID="btnSeleccionarFechaCompromiso" runat="server" Text="..." CausesValidation="false" />
                <asp:Calendar ID="cdFechaCompromiso" runat="server" Visible="false" />
                <asp:CustomValidator ID="cvValidadorFechaCompromiso" runat="server" ControlToValidate="txtFechaCompromiso" Display="Dynamic" />
                <asp:Label ID="lblFormatoFechaCompromiso" runat="server" Text="(dd/mm/aaaa)" /></td></tr>
        <tr><td><asp:Label ID="lblFechaSeguimiento" runat="server" Text="Fecha de seguimiento" /><asp:Label ID="lblAsterisco6" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtFechaDeSeguimiento" runat="server" />
                <asp:Button ID="btnSeleccionarFechaSeguimiento" runat="server" Text="..." CausesValidation="false" />
                <asp:Calendar ID="cdFechaSeguimiento" runat="server" Visible="false" />
                <asp:CustomValidator ID="cvFechaDeSeguimiento" runat="server" ControlToValidate="txtFechaDeSeguimiento" Display="Dynamic" />
                <asp:Label ID="lblFechaDeSeguimiento" runat="server" Text="(dd/mm/aaaa)" /></td></tr>
    </table>
    <asp:Label ID="lblAlertas" runat="server" Text="Alertas" />
    <asp:Label ID="lblNoAlertas" runat="server" Visible="false" />
    <asp:GridView ID="gvAlertas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="fechaAlerta" HeaderText="Fecha" DataFormatString="{0:d}" />
            <asp:BoundField DataField="asuntoAlerta" HeaderText="Asunto" />
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditarAlerta" runat="server" CommandName="EDITARALERTA" CommandArgument='<%# Eval("idRecordatorioAuditoria") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminarAlerta" runat="server" CommandName="ELIMINARALERTA" CommandArgument='<%# Eval("idRecordatorioAuditoria") %>' Text="Eliminar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAlertas" runat="server" Text="Agregar alerta" CausesValidation="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
