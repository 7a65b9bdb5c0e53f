<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAlertas.aspx.vb" Inherits="ZalsaNex.EditarAlertas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAlertas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAlerta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAlertaFuncionario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblFechaSeguimiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaEtapa4" runat="server" Visible="false" Text="Etapa 4 &gt; Planear el seguimiento" /></div>
    <div><asp:Label ID="lblRutaEtapa7" runat="server" Visible="false" Text="Etapa 7 &gt; Planeación del mejoramiento" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoEtapa4" runat="server" Visible="false" Text="Paso 4.4" /></div>
    <div><asp:Label ID="lblPasoEtapa7" runat="server" Visible="false" Text="Paso 7.3" /></div>
    <div><asp:Label ID="lblPlanearSeguimiento" runat="server" Visible="false" Text="Planear el seguimiento de las acciones de tratamiento" /></div>
    <div><asp:Label ID="lblPlaneacionMejoramiento" runat="server" Visible="false" Text="Planeación de las acciones de mejoramiento" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblEditarAlerta" runat="server" Text="Alerta" /></div>
    <div><asp:Label ID="lblTipoAlerta" runat="server" Text="Tipo de alerta" /></div>
    <div><asp:Label ID="lblAsteriscoTipoAlerta" runat="server" Text="*" /></div>
    <div><asp:DropDownList ID="drpTipoAlerta" runat="server" /></div>
    <div><asp:Label ID="lblFechaAlerta" runat="server" Text="Fecha de la alerta (dd/mm/aaaa)" /></div>
    <div><asp:Label ID="lblAsteriscoFechaAlerta" runat="server" Text="*" /></div>
    <div><asp:TextBox ID="txtFechaAlerta" runat="server" /></div>
    <div><asp:CustomValidator ID="cvValidadorFecha" runat="server" ControlToValidate="txtFechaAlerta" ErrorMessage="Fecha no válida" Text="Fecha no válida" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFormatoFecha" runat="server" Visible="false" CssClass="mensaje" Text="El formato de la fecha es dd/mm/aaaa" /></div>
    <div><asp:Button ID="btnSeleccionarFecha" runat="server" Text="..." CausesValidation="false" /></div>
    <div><asp:Calendar ID="cdFecha" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblAsunto" runat="server" Text="Asunto" /></div>
    <div><asp:Label ID="lblAsteriscoAsunto" runat="server" Text="*" /></div>
    <div><asp:TextBox ID="txtAsunto" runat="server" MaxLength="200" /></div>
    <div><asp:Label ID="lblMensajeAlerta" runat="server" Text="Mensaje" /></div>
    <div><asp:Label ID="lblAsteriscoMensaje" runat="server" Text="*" /></div>
    <div><asp:TextBox ID="txtMensajeAlerta" runat="server" TextMode="MultiLine" Rows="5" MaxLength="1000" /></div>
    <div><asp:CustomValidator ID="cvMensajeAlerta" runat="server" ControlToValidate="txtMensajeAlerta" Display="Dynamic" /></div>
    <div><asp:Label ID="lblMaximoCaracterMensaje" runat="server" Text="Máximo 1000 caracteres" /></div>
    <div><asp:Label ID="lblEditarFuncionario" runat="server" Text="Funcionarios alertados" /></div>
    <div><asp:GridView ID="gvListaFuncionarioAlertados" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="VERFUNCIONARIOALERTA" CommandArgument='<%# Eval("idAlertaFuncionario") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINARFUNCIONARIOALERTA" CommandArgument='<%# Eval("idAlertaFuncionario") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Área" /></div>
    <div><asp:DropDownList ID="drpArea" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblCargo" runat="server" Text="Cargo" /></div>
    <div><asp:DropDownList ID="drpCargo" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblFuncionario" runat="server" Text="Funcionario" /></div>
    <div><asp:Label ID="lblAsteriscoFuncionario" runat="server" Text="*" /></div>
    <div><asp:DropDownList ID="drpFuncionario" runat="server" /></div>
    <div><asp:Button ID="btnAdicionarAlerta" runat="server" Text="Adicionar alerta" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAdicionarFuncionario" runat="server" Text="Adicionar funcionario" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardarAlerta" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnGuardarFuncionario" runat="server" Text="Guardar funcionario" Visible="false" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
