<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="IngresarPlaneacionSeguimiento.aspx.vb" Inherits="ZalsaNex.IngresarPlaneacionSeguimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cIngresarPlaneacionSeguimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblDebeCrearRecordatorio" runat="server" />
    <asp:Label ID="lblDescripcionAccion" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <asp:Label ID="lblInfoGeneral" runat="server" Visible="false" Text="Info General" />
    <asp:GridView ID="gvAcciones" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblEncargados" runat="server" Text="Encargados" />
    <asp:Label ID="lblEncargadoEjecutar" runat="server" Visible="false" Text="Encargado Ejecutar" />
    <asp:Label ID="lblEncargadoSupervisar" runat="server" Visible="false" Text="Encargado Supervisar" />
    <asp:Label ID="lblAreaOrgEjecutora" runat="server" Text="Area Org Ejecutora" />
    <asp:Label ID="lblAsterisco" runat="server" Text="Asterisco" />
    <asp:DropDownList ID="drpAreaOrgEjecutora" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblCargoEjecutor" runat="server" Visible="false" Text="Cargo Ejecutor" />
    <asp:Label ID="lblAsterisco0" runat="server" Text="Asterisco0" />
    <asp:DropDownList ID="drpCargoEjecutor" runat="server" Visible="false" AutoPostBack="true" />
    <asp:Label ID="lblAreaOrgSupervisora" runat="server" Text="Area Org Supervisora" />
    <asp:Label ID="lblAsterisco2" runat="server" Text="Asterisco2" />
    <asp:DropDownList ID="drpAreaOrgSupervisora" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblCargoSupervisor" runat="server" Visible="false" Text="Cargo Supervisor" />
    <asp:Label ID="lblAsterisco3" runat="server" Text="Asterisco3" />
    <asp:DropDownList ID="drpCargoSupervisor" runat="server" Visible="false" AutoPostBack="true" />
    <asp:Label ID="lblFuncionarioEjecutor" runat="server" Visible="false" Text="Funcionario Ejecutor" />
    <asp:Label ID="lblAsterisco1" runat="server" Text="Asterisco1" />
    <asp:DropDownList ID="drpFuncionarioEjecutor" runat="server" Visible="false" />
    <asp:RequiredFieldValidator ID="rfvFuncionarioEjecutor" runat="server" ControlToValidate="drpFuncionarioEjecutor" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblFuncionarioEjecutorObligatorio" runat="server" Text="Funcionario Ejecutor Obligatorio" />
    <asp:Label ID="lblFuncionarioSupervisor" runat="server" Visible="false" Text="Funcionario Supervisor" />
    <asp:Label ID="lblAsterisco4" runat="server" Text="Asterisco4" />
    <asp:DropDownList ID="drpFuncionarioSupervisor" runat="server" Visible="false" />
    <asp:RequiredFieldValidator ID="rfvFuncionarioSupervisor" runat="server" ControlToValidate="drpFuncionarioSupervisor" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblFuncionarioSupervisorObligatorio" runat="server" Text="Funcionario Supervisor Obligatorio" />
    <asp:Label ID="lblConfiguracionAlertas" runat="server" Text="Configuracion Alertas" />
    <asp:Label ID="lblFechas" runat="server" Text="Fechas" />
    <asp:Label ID="lblFechaCompromiso" runat="server" Text="Fecha Compromiso" />
    <asp:Label ID="lblAsterisco5" runat="server" Text="Asterisco5" />
    <asp:CustomValidator ID="cvValidadorFechaCompromiso" runat="server" ControlToValidate="txtFechaCompromiso" Display="Dynamic" />
    <asp:Label ID="lblFormatoFechaCompromiso" runat="server" Visible="false" Text="Formato Fecha Compromiso" />
    <asp:Label ID="lblFechaSeguimiento" runat="server" Text="Fecha Seguimiento" />
    <asp:Label ID="lblAsterisco6" runat="server" Text="Asterisco6" />
    <asp:CustomValidator ID="cvFechaDeSeguimiento" runat="server" ControlToValidate="txtFechaDeSeguimiento" Display="Dynamic" />
    <asp:Label ID="lblFechaDeSeguimiento" runat="server" Visible="false" Text="Fecha De Seguimiento" />
    <asp:TextBox ID="txtFechaCompromiso" runat="server" />
    <asp:Button ID="btnSeleccionarFechaCompromiso" runat="server" CausesValidation="false" Text="Seleccionar Fecha Compromiso" />
    <asp:Calendar ID="cdFechaCompromiso" runat="server" Visible="false" />
    <asp:TextBox ID="txtFechaDeSeguimiento" runat="server" />
    <asp:Button ID="btnSeleccionarFechaSeguimiento" runat="server" CausesValidation="false" Text="Seleccionar Fecha Seguimiento" />
    <asp:Calendar ID="cdFechaSeguimiento" runat="server" Visible="false" />
    <asp:Label ID="lblAlertas" runat="server" Text="Alertas" />
    <asp:Label ID="lblNoAlertas" runat="server" Visible="false" />
    <asp:GridView ID="gvAlertas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="asuntoAlerta" HeaderText="Asunto" />
            <asp:BoundField DataField="fechaAlerta" HeaderText="Fecha" DataFormatString="{0:dd/MM/yyyy}" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CausesValidation="false" CommandName="EDITARALERTA" CommandArgument='<%# Eval("idAlertaBcp") %>' Text="Editar" /> <asp:LinkButton ID="lnkEliminar" runat="server" CausesValidation="false" CommandName="ELIMINARALERTA" CommandArgument='<%# Eval("idAlertaBcp") %>' Text="Eliminar" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAlertas" runat="server" CausesValidation="false" Text="Alertas" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
