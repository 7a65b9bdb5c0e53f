<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ConfiguracionFuncionariosAT.aspx.vb" Inherits="ZalsaNex.ConfiguracionFuncionariosAT" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cConfiguracionFuncionariosAT" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAlerta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblDescripcionAccion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblDebeCrearRecordatorio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Planear el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblRutaSiete" runat="server" Text="Etapa 7 &gt; Planeación del mejoramiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoEtapa4" runat="server" Text="Paso 4.3.2" Visible="false" /></div>
    <div><asp:Label ID="lblPasoEtapa7" runat="server" Text="Paso 7.2.2" Visible="false" /></div>
    <div><asp:Label ID="lblPlanearSeguimiento" runat="server" Text="Planear el seguimiento de la acción de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblPlaneacionMejoramiento" runat="server" Text="Planeación de la acción de mejoramiento" Visible="false" /></div>
    <div><asp:Label ID="lblInfoGeneral" runat="server" Text="Información general" /></div>
    <div><asp:GridView ID="gvAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="detalleAccion" HeaderText="Detalle" />
            <asp:BoundField DataField="alternativa" HeaderText="Alternativa" />
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
        </Columns>
    </asp:GridView></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblEncargados" runat="server" Text="Encargados" /></div>
    <div><asp:Label ID="lblEncargadoEjecutar" runat="server" Text="Encargado de ejecutar" /></div>
    <div><asp:Label ID="lblEncargadoSupervisar" runat="server" Text="Encargado de supervisar" /></div>
    <div><asp:Label ID="lblAreaOrgEjecutora" runat="server" Text="Área" /></div>
    <div><asp:DropDownList ID="drpAreaOrgEjecutora" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblCargoEjecutor" runat="server" Text="Cargo" /></div>
    <div><asp:DropDownList ID="drpCargoEjecutor" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblFuncionarioEjecutor" runat="server" Text="Funcionario" /></div>
    <div><asp:DropDownList ID="drpFuncionarioEjecutor" runat="server" /></div>
    <div><asp:Label ID="lblAreaOrgSupervisora" runat="server" Text="Área" /></div>
    <div><asp:DropDownList ID="drpAreaOrgSupervisora" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblCargoSupervisor" runat="server" Text="Cargo" /></div>
    <div><asp:DropDownList ID="drpCargoSupervisor" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblFuncionarioSupervisor" runat="server" Text="Funcionario" /></div>
    <div><asp:DropDownList ID="drpFuncionarioSupervisor" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvFuncionarioEjecutor" runat="server" ControlToValidate="drpFuncionarioEjecutor" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFuncionarioEjecutorObligatorio" runat="server" Text="" Visible="false" /></div>
    <div><asp:RequiredFieldValidator ID="rfvFuncionarioSupervisor" runat="server" ControlToValidate="drpFuncionarioSupervisor" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFuncionarioSupervisorObligatorio" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblConfiguracionAlertas" runat="server" Text="Configuración de alertas" /></div>
    <div><asp:Label ID="lblFechas" runat="server" Text="Fechas" /></div>
    <div><asp:Label ID="lblFechaCompromiso" runat="server" Text="Fecha de compromiso (dd/mm/aaaa)" /></div>
    <div><asp:Label ID="lblAsterisco5" runat="server" Text="*" /></div>
    <div><asp:CustomValidator ID="cvValidadorFechaCompromiso" runat="server" ControlToValidate="txtFechaCompromiso" ErrorMessage="Fecha no válida" Text="Fecha no válida" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFormatoFechaCompromiso" runat="server" Visible="false" CssClass="mensaje" Text="El formato de la fecha es dd/mm/aaaa" /></div>
    <div><asp:Label ID="lblFechaSeguimiento" runat="server" Text="Fecha de seguimiento (dd/mm/aaaa)" /></div>
    <div><asp:Label ID="lblAsterisco6" runat="server" Text="*" /></div>
    <div><asp:CustomValidator ID="cvFechaDeSeguimiento" runat="server" ControlToValidate="txtFechaDeSeguimiento" ErrorMessage="Fecha no válida" Text="Fecha no válida" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFechaDeSeguimiento" runat="server" Visible="false" CssClass="mensaje" Text="El formato de la fecha es dd/mm/aaaa" /></div>
    <div><asp:TextBox ID="txtFechaCompromiso" runat="server" /></div>
    <div><asp:Button ID="btnSeleccionarFechaCompromiso" runat="server" Text="..." CausesValidation="false" /></div>
    <div><asp:Calendar ID="cdFechaCompromiso" runat="server" Visible="false" /></div>
    <div><asp:TextBox ID="txtFechaDeSeguimiento" runat="server" /></div>
    <div><asp:Button ID="btnSeleccionarFechaSeguimiento" runat="server" Text="..." CausesValidation="false" /></div>
    <div><asp:Calendar ID="cdFechaSeguimiento" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblAlertas" runat="server" Text="Alertas" /></div>
    <div><asp:Label ID="lblNoAlertas" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvAlertas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="tipoAlerta" HeaderText="Tipo de alerta" />
            <asp:BoundField DataField="fechaAlerta" HeaderText="Fecha" DataFormatString="{0:d}" />
            <asp:BoundField DataField="asuntoAlerta" HeaderText="Asunto" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITARALERTA" CommandArgument='<%# Eval("idAlerta") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINARALERTA" CommandArgument='<%# Eval("idAlerta") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnMantenimientoArea" runat="server" Text="Áreas" CausesValidation="false" /></div>
    <div><asp:Button ID="btnMantenimientoCargo" runat="server" Text="Cargos" CausesValidation="false" /></div>
    <div><asp:Button ID="btnMantenimientoFuncionario" runat="server" Text="Funcionarios" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAlertas" runat="server" Text="Configurar alertas" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
