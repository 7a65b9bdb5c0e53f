<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EvaluarProteccionOfrecida.aspx.vb" Inherits="ZalsaNex.EvaluarProteccionOfrecida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEvaluarProteccionOfrecida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNoExisteControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblSeleccionRealizadaCosto" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblSeleccionRealizadaBeneficio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblExisteEvaluacionAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Evaluar la protección ofrecida" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.2" /></div>
    <div><asp:Label ID="lblEvaluarProteccion" runat="server" Text="Evaluar la protección ofrecida por los controles existentes" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblAmenaza" runat="server" Text="" /></div>
    <div><asp:Label ID="lblDatosControl" runat="server" Text="Datos del control" /></div>
    <div><asp:TextBox ID="txtDescripcionControl" runat="server" ReadOnly="true" /></div>
    <div><asp:TextBox ID="txtDetalleControl" runat="server" TextMode="MultiLine" Rows="3" ReadOnly="true" /></div>
    <div><asp:Label ID="lblProteccionOfrecida" runat="server" Text="Protección existente:" /> <asp:Label ID="lblProteccionExistente" runat="server" Text="" /></div>
    <div><asp:Label ID="lblAnillos" runat="server" Text="Cumple los anillos de protección:" /> <asp:Label ID="lblCumpleAnillos" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPromedioClase" runat="server" Text="Promedio de la clase de los controles" /></div>
    <div><asp:Label ID="lblCalificacionMinima" runat="server" Text="" /></div>
    <div><asp:Label ID="lblCalificacionPromedio" runat="server" Text="Calificación:" /> <asp:Label ID="lblCalificacion" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEficiencia" runat="server" Text="Eficiencia" /></div>
    <div><asp:Label ID="lblCosto" runat="server" Text="Costo" /></div>
    <div><asp:RadioButtonList ID="rblCosto" runat="server" AutoPostBack="true" RepeatDirection="Horizontal" /></div>
    <div><asp:RequiredFieldValidator ID="rfvCosto" runat="server" ControlToValidate="rblCosto" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionCosto" runat="server" Text="" /></div>
    <div><asp:Label ID="lblBeneficio" runat="server" Text="Beneficio" /></div>
    <div><asp:RadioButtonList ID="rblBeneficio" runat="server" AutoPostBack="true" RepeatDirection="Horizontal" /></div>
    <div><asp:RequiredFieldValidator ID="rfvBeneficio" runat="server" ControlToValidate="rblBeneficio" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblSeleccionBeneficio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRelacion" runat="server" Text="Relación beneficio/costo:" /> <asp:Label ID="lblBeneficioCosto" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNoControl" runat="server" Visible="false" CssClass="mensaje" Text="La amenaza no tiene controles en este escenario." /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNoExistenFrecuencias" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblSeleccionFrecuencia" runat="server" Text="Seleccione los controles que la empresa tiene y su frecuencia de aplicación" /></div>
    <div><asp:CheckBox ID="chkNoTieneControl" runat="server" AutoPostBack="true" Text="La empresa no tiene controles para la amenaza" /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkControl" runat="server" AutoPostBack="true" OnCheckedChanged="chkControl_CheckedChanged" />
                    <asp:Label ID="lblSeleccion" runat="server" Text='<%# Eval("tieneControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Text='<%# Eval("idEstudioAmenaza") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenazaControl" runat="server" Text='<%# Eval("idEstudioAmenazaControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text='<%# Eval("idEstudioAmenazaEscenario") %>' Style="display:none" />
                    <asp:Label ID="lblTieneControlEscenario" runat="server" Text='<%# Eval("tieneControlEscenario") %>' Style="display:none" />
                    <asp:Label ID="lblTipoControl" runat="server" Text='<%# Eval("idTipo") %>' Style="display:none" />
                    <asp:Label ID="lblValorClase" runat="server" Text='<%# Eval("valorClase") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="claseControl" HeaderText="Clase" />
            <asp:TemplateField HeaderText="Frecuencia de aplicación">
                <ItemTemplate>
                    <asp:Label ID="lblIdFrecuencia" runat="server" Text='<%# Eval("idFrecuenciaAplicacion") %>' Style="display:none" />
                    <asp:DropDownList ID="drpFrecuencia" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="tipoControl" HeaderText="Tipo" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnMantenimientoFrecuencia" runat="server" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardarNohayControl" runat="server" Text="Guardar sin controles" CausesValidation="false" Visible="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
