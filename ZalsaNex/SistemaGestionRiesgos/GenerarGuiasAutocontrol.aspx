<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="GenerarGuiasAutocontrol.aspx.vb" Inherits="ZalsaNex.GenerarGuiasAutocontrol" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cGenerarGuiasAutocontrol" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdentificadorEstudioAreaControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblCC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 6 &gt; Generar las guías de autocontrol" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 6.1" /></div>
    <div><asp:Label ID="lblElaborarGuiaAutocontrol" runat="server" Text="Elaborar las guías de autocontrol" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblIdEjecutorNoIgualIdSupervisor" runat="server" Visible="false" CssClass="mensaje" Text="El cargo que ejecuta el control no puede ser el mismo que lo supervisa." /></div>
    <div><asp:Label ID="lblSeleccionControlObligatoria" runat="server" Visible="false" CssClass="mensaje" Text="Debe seleccionar un control." /></div>
    <div><asp:Label ID="lblSeleccionAreaControl" runat="server" Text="Área organizacional" /></div>
    <div><asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" /></div>
    <div><asp:RequiredFieldValidator ID="rfvSeleccionArea" runat="server" ControlToValidate="drpAreas" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblClaseControl" runat="server" Text="Clase de control" /></div>
    <div><asp:RadioButtonList ID="rblClaseControl" runat="server" AutoPostBack="true" RepeatDirection="Horizontal"><asp:ListItem Value="True" Text="Automáticos" /><asp:ListItem Value="False" Text="Manuales" /></asp:RadioButtonList></div>
    <div><asp:RequiredFieldValidator ID="rfvClaseControl" runat="server" ControlToValidate="rblClaseControl" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNoControlesAutomaticos" runat="server" Visible="false" CssClass="mensaje" Text="El área no tiene controles automáticos." /></div>
    <div><asp:Label ID="lblNoControlesManuales" runat="server" Visible="false" CssClass="mensaje" Text="El área no tiene controles manuales." /></div>
    <div><asp:GridView ID="gvControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkControl" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarControl_CheckedChanged" />
                    <asp:Label ID="lblIdEstudioAreaControl" runat="server" Text='<%# Eval("idEstudioAreaControl") %>' Style="display:none" />
                    <asp:Label ID="lblClaseDeControl" runat="server" Text='<%# Eval("clase") %>' Style="display:none" />
                    <asp:Label ID="lblIdCargoSupervisor" runat="server" Text='<%# Eval("idCargoSupervisor") %>' Style="display:none" />
                    <asp:Label ID="lblIdCargoEjecutor" runat="server" Text='<%# Eval("idCargoEjecutor") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:TemplateField HeaderText="Responsables asignados">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("estado") %>' Style="display:none" />
                    <asp:Label ID="lblEstado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <table>
    <tr id="tblSupervisor" runat="server"><td>
    <div><asp:Label ID="lblSeleccionAreaSuper" runat="server" Text="Área supervisora" /></div>
    <div><asp:Label ID="lblSupervisa" runat="server" Text="Cargo que supervisa" /></div>
    <div><asp:DropDownList ID="drpAreaSupervisora" runat="server" AutoPostBack="true" /></div>
    <div><asp:GridView ID="gvCargoSupervisor" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate><input type="radio" name="rbtCargoSupervisor" value='<%# Eval("idCargo") %>' <%# Eval("seleccionado") %> /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
        </Columns>
    </asp:GridView></div>
    </td></tr>
    <tr id="tblEjecutor" runat="server"><td>
    <div><asp:Label ID="lblEjecuta" runat="server" Text="Cargo que ejecuta" /></div>
    <div><asp:Label ID="lblAreaEjecutora" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvCargoEjecutor" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate><input type="radio" name="rbtCargoEjecutor" value='<%# Eval("idCargo") %>' <%# Eval("seleccionado") %> /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreCargo" HeaderText="Cargo" />
        </Columns>
    </asp:GridView></div>
    </td></tr>
    <tr>
    <td id="tdBotones" runat="server">
    <div><asp:Button ID="btnMantenimientoCargo" runat="server" Text="Cargos" CausesValidation="false" /></div>
    </td>
    <td id="tdBotonesGuarde" runat="server">
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    </td>
    </tr>
    </table>
    <div><asp:Button ID="btnVolverDos" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
