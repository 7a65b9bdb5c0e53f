<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="IdentificarControlesNecesarios.aspx.vb" Inherits="ZalsaNex.IdentificarControlesNecesarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cIdentificarControlesNecesarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Identificar los controles necesarios" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.1" /></div>
    <div><asp:Label ID="lblIdentificarControlesNecesarios" runat="server" Text="Identificar los controles necesarios" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblSeleccionAmenaza" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="Escenario" /></div>
    <div><asp:DropDownList ID="drpEscenario" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblRelacionEstudioAmenazaControl" runat="server" Text="" /></div>
    <div><asp:Label ID="lblAmenaza" runat="server" Text="Amenazas" /></div>
    <div><asp:GridView ID="gvAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioAmenaza">
        <Columns>
            <asp:CommandField ShowSelectButton="true" SelectText="Seleccionar" />
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Terminada">
                <ItemTemplate>
                    <asp:Label ID="lblTerminado" runat="server" Text='<%# Eval("Terminado") %>' Style="display:none" />
                    <asp:Label ID="lblSiNo" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:TextBox ID="txtDetalleAmenaza" runat="server" TextMode="MultiLine" Rows="3" ReadOnly="true" /></div>
    <div><asp:CheckBox ID="chkNoTieneControl" runat="server" AutoPostBack="true" Text="La amenaza no tiene controles" /></div>
    <div><asp:Button ID="btnGuardarNohayControl" runat="server" Text="Guardar sin controles" CausesValidation="false" Enabled="false" /></div>
    <div><asp:Label ID="lblAmenazaSinControl" runat="server" Text="Si la amenaza no tiene controles, márquela y guarde." /></div>
    <div><asp:Label ID="lblExitoNoHayControl" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblControles" runat="server" Text="Controles" /></div>
    <div><asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblControl" runat="server" Text="Control" /></div>
    <div><asp:Label ID="lblBuscar" runat="server" Text="Buscar" /></div>
    <div><asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Identificador" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList></div>
    <div><asp:TextBox ID="txtCriterio" runat="server" /></div>
    <div><asp:Button ID="btnBuscarControles" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkControl" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarControl_CheckedChanged" />
                    <asp:Label ID="lblSeleccion" runat="server" Text='<%# Eval("Seleccionado") %>' Style="display:none" />
                    <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdAmenazaControl" runat="server" Text='<%# Eval("AmenazaCtl") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenazaControl" runat="server" Text='<%# Eval("EstudioAmenazaCtl") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="ClaseControl" HeaderText="Clase" />
            <asp:BoundField DataField="TipoControl" HeaderText="Tipo" />
        </Columns>
    </asp:GridView></div>
    <div><asp:TextBox ID="txtDetalleControl" runat="server" TextMode="MultiLine" Rows="3" ReadOnly="true" /></div>
    <div><asp:Button ID="btnMantenimientoControl" runat="server" Text="Controles" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" CausesValidation="false" /></div>
    <div><asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="1" Text="Aplicación de controles por amenaza" /><asp:ListItem Value="2" Text="Guía para identificar la aplicación de controles por escenarios" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
