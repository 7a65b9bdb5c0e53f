<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAccionTratamiento.aspx.vb" Inherits="ZalsaNex.EditarAccionTratamiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAccionTratamiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstadoAccion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblTipoPlan" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdMonitoreoActual" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaEtapa4" runat="server" Text="Etapa 4 &gt; Diseñar las acciones de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblRutaEtapa7" runat="server" Text="Etapa 7 &gt; Diseñar las acciones de mejoramiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoEtapa4" runat="server" Text="Paso 4.3.1" Visible="false" /></div>
    <div><asp:Label ID="lblPasoEtapa7" runat="server" Text="Paso 7.2.1" Visible="false" /></div>
    <div><asp:Label ID="lblEditarAccionesTratamiento" runat="server" Text="Editar acción de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblEditarAccionesM" runat="server" Text="Editar acción de mejoramiento" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaObservaciones" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="observaciones" HeaderText="Observaciones" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvMotivosIncumplimiento" runat="server" AutoGenerateColumns="true" CssClass="grilla" Visible="false">
        <Columns>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnRelacionarAcciones" runat="server" Text="Relacionar acciones existentes" CausesValidation="false" /></div>
    <div><asp:GridView ID="gvListaAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionTratamiento" HeaderText="Identificador" />
            <asp:TemplateField HeaderText="Acción">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAccion" runat="server" CommandName="VERACCIONESTRATAMIENTO" CommandArgument='<%# Eval("idAccionTratamiento") %>' Text='<%# Eval("descripcionAccion") %>' CausesValidation="false" />
                    <asp:Label ID="lblDescripcionAccion" runat="server" Text='<%# Eval("descripcionAccion") %>' Style="display:none" />
                    <asp:Label ID="lblDetalleAccion" runat="server" Text='<%# Eval("detalleAccion") %>' Style="display:none" />
                    <asp:Label ID="lblIdPrioridad" runat="server" Text='<%# Eval("idPrioridad") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnVolverConsulta" runat="server" Text="Volver" CausesValidation="false" Visible="false" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblDescAccionTratamiento" runat="server" Text="Acción de tratamiento" /></div>
    <div><asp:Label ID="lblAsterisco" runat="server" Text="*" /></div>
    <div><asp:TextBox ID="txtDescAccionTratamiento" runat="server" MaxLength="500" /></div>
    <div><asp:CustomValidator ID="cvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccionTratamiento" Display="Dynamic" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccionTratamiento" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDescripcionObligatorio" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblDetalleAccionTratamiento" runat="server" Text="Descripción detallada" /></div>
    <div><asp:Label ID="lblAsterisco0" runat="server" Text="*" /></div>
    <div><asp:TextBox ID="txtDetalleAccionTratamiento" runat="server" TextMode="MultiLine" Rows="4" MaxLength="2000" /></div>
    <div><asp:CustomValidator ID="cvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccionTratamiento" Display="Dynamic" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccionTratamiento" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDetalleRecomendacionObligatorio" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblAlternativaTratamiento" runat="server" Text="Alternativa de tratamiento" /></div>
    <div><asp:Label ID="lblAsterisco1" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblPrioridad" runat="server" Text="Prioridad" /></div>
    <div><asp:Label ID="lblAsterisco2" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblAreaSupervisora" runat="server" Text="Área ejecutora" /></div>
    <div><asp:Label ID="lblAsterisco3" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblCargoSuperivor" runat="server" Text="Cargo ejecutor" /></div>
    <div><asp:Label ID="lblAsterisco4" runat="server" Text="*" /></div>
    <div><asp:DropDownList ID="drpAlternativaTratamiento" runat="server" /></div>
    <div><asp:DropDownList ID="drpPrioridad" runat="server" /></div>
    <div><asp:DropDownList ID="drpAreaSupervisora" runat="server" AutoPostBack="true" /></div>
    <div><asp:DropDownList ID="drpCargoSupervisor" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvAlternativa" runat="server" ControlToValidate="drpAlternativaTratamiento" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:RequiredFieldValidator ID="rfvPrioridad" runat="server" ControlToValidate="drpPrioridad" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:RequiredFieldValidator ID="rfvAreaSupervisora" runat="server" ControlToValidate="drpAreaSupervisora" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:RequiredFieldValidator ID="rfvCargoSupervisor" runat="server" ControlToValidate="drpCargoSupervisor" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Button ID="btnMantenimientoArea" runat="server" Text="Áreas" CausesValidation="false" /></div>
    <div><asp:Button ID="btnMantenimientoCargo" runat="server" Text="Cargos" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAgregar" runat="server" Text="Agregar otra acción" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAceptar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
