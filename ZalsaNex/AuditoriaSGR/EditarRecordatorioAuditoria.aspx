<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRecordatorioAuditoria.aspx.vb" Inherits="ZalsaNex.EditarRecordatorioAuditoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRecordatorioAuditoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRecordatorioAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblFechaSeguimiento" runat="server" Style="display:none" />
    <asp:Label ID="lblHayFuncionario" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Recordatorio de la acción" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Recordatorio de la acción de mejoramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblFechaAlerta" runat="server" Text="Fecha de la alerta" /><asp:Label ID="lblAsteriscoFechaAlerta" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtFechaAlerta" runat="server" />
                <asp:CustomValidator ID="cvValidadorFecha" runat="server" ControlToValidate="txtFechaAlerta" Display="Dynamic" />
                <asp:Label ID="lblFormatoFecha" runat="server" Visible="false" Text="(dd/mm/aaaa)" />
                <asp:Button ID="btnSeleccionarFecha" runat="server" Text="..." CausesValidation="false" />
                <asp:Calendar ID="cdFecha" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblAsunto" runat="server" Text="Asunto" /><asp:Label ID="lblAsteriscoAsunto" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtAsunto" runat="server" Columns="60" /></td></tr>
        <tr><td><asp:Label ID="lblMensajeAlerta" runat="server" Text="Mensaje" /><asp:Label ID="lblAsteriscoMensaje" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtMensajeAlerta" runat="server" TextMode="MultiLine" Rows="3" Columns="60" MaxLength="500" />
                <asp:CustomValidator ID="cvMensajeAlerta" runat="server" ControlToValidate="txtMensajeAlerta" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterMensaje" runat="server" Text="Máximo 500 caracteres." /></td></tr>
    </table>
    <asp:Label ID="lblEditarFuncionario" runat="server" Text="Funcionarios alertados" />
    <asp:GridView ID="gvListaFuncionarioAlertados" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINARFUNCIONARIOALERTA" CommandArgument='<%# Eval("idFuncionario") %>' Text="Eliminar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblAdicionarFuncionarios" runat="server" Text="Funcionarios a alertar" />
    <table>
        <tr><td><asp:Label ID="lblArea" runat="server" Text="Área" /></td>
            <td><asp:DropDownList ID="drpArea" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblFuncionario" runat="server" Text="Funcionarios" /><asp:Label ID="lblAsteriscoFuncionario" runat="server" Text="*" /></td>
            <td><asp:GridView ID="gvNuevosFuncionarios" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
                <Columns>
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:CheckBox ID="chkFuncionario" runat="server" />
                            <asp:Label ID="lblIdFuncionario" runat="server" Text='<%# Eval("idFuncionario") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
                </Columns>
            </asp:GridView></td></tr>
    </table>
    <asp:Button ID="btnAdicionar" runat="server" Text="Agregar otro recordatorio" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
