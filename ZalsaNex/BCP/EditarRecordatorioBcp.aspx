<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarRecordatorioBcp.aspx.vb" Inherits="ZalsaNex.EditarRecordatorioBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarRecordatorioBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAlertaBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblFechaSeguimiento" runat="server" />
    <asp:Label ID="lblHayFuncionario" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblFechaAlerta" runat="server" Text="Fecha Alerta" />
    <asp:Label ID="lblAsteriscoFechaAlerta" runat="server" Text="Asterisco Fecha Alerta" />
    <asp:TextBox ID="txtFechaAlerta" runat="server" />
    <asp:CustomValidator ID="cvValidadorFecha" runat="server" ControlToValidate="txtFechaAlerta" Display="Dynamic" />
    <asp:Label ID="lblFormatoFecha" runat="server" Visible="false" Text="Formato Fecha" />
    <asp:Button ID="btnSeleccionarFecha" runat="server" Text="Seleccionar Fecha" />
    <asp:Calendar ID="cdFecha" runat="server" Visible="false" />
    <asp:Label ID="lblAsunto" runat="server" Text="Asunto" />
    <asp:Label ID="lblAsteriscoAsunto" runat="server" Text="Asterisco Asunto" />
    <asp:TextBox ID="txtAsunto" runat="server" />
    <asp:Label ID="lblMensajeAlerta" runat="server" Text="Mensaje Alerta" />
    <asp:Label ID="lblAsteriscoMensaje" runat="server" Text="Asterisco Mensaje" />
    <asp:TextBox ID="txtMensajeAlerta" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:CustomValidator ID="cvMensajeAlerta" runat="server" ControlToValidate="txtMensajeAlerta" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterMensaje" runat="server" Text="Maximo Caracter Mensaje" />
    <asp:Label ID="lblEditarFuncionario" runat="server" Text="Editar Funcionario" />
    <asp:GridView ID="gvListaFuncionarioAlertados" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINARFUNCIONARIOALERTA" CommandArgument='<%# Eval("idFuncionario") %>' Text="Eliminar" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblAdicionarFuncionarios" runat="server" Text="Adicionar Funcionarios" />
    <asp:Label ID="lblArea" runat="server" Text="Area" />
    <asp:DropDownList ID="drpArea" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblFuncionario" runat="server" Text="Funcionario" />
    <asp:Label ID="lblAsteriscoFuncionario" runat="server" Text="Asterisco Funcionario" />
    <asp:GridView ID="gvNuevosFuncionarios" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:CheckBox ID="chkFuncionario" runat="server" /><asp:Label ID="lblIdFuncionario" runat="server" Text='<%# Eval("idFuncionario") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAdicionar" runat="server" Visible="false" Text="Adicionar" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
