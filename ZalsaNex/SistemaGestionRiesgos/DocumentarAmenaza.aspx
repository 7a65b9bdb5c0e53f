<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DocumentarAmenaza.aspx.vb" Inherits="ZalsaNex.DocumentarAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDocumentarAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Documentar la amenaza" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblDocumentacionAmenaza" runat="server" Text="Documentación de la amenaza" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" /><br />
    <asp:Label ID="lblNombreAmenaza" runat="server" Text="Amenaza: " /><asp:Label ID="lblDescripcionAmenaza" runat="server" />
    <h3><asp:Label ID="lblVulnerabilidad" runat="server" Text="Vulnerabilidades" /></h3>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar por" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" Selected="True" />
        <asp:ListItem Value="descripcion" Text="Descripción" />
    </asp:RadioButtonList>
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscarVulnerabilidades" runat="server" Text="Buscar" CausesValidation="false" />
    <asp:Button ID="btnMantenimientoVulnerabilidad" runat="server" Text="Vulnerabilidades" CausesValidation="false" />
    <asp:GridView ID="gvListaVulnerabilidades" runat="server" AutoGenerateColumns="false" DataKeyNames="idVulnerabilidad" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idVulnerabilidad" HeaderText="Código" />
            <asp:BoundField DataField="descripcionVulnerabilidad" HeaderText="Vulnerabilidad" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkVulnerabilidad" runat="server" />
                    <asp:Label ID="lblIdAmenazaVulnerabilidad" runat="server" Text='<%# Eval("idEstudioAmenazaVulnerabilidad") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblAgenteGenerador" runat="server" Text="Agentes generadores" /></h3>
    <asp:Label ID="lblBuscar0" runat="server" Text="Buscar por" />
    <asp:RadioButtonList ID="rblCriterioAg" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" Selected="True" />
        <asp:ListItem Value="descripcion" Text="Nombre" />
    </asp:RadioButtonList>
    <asp:TextBox ID="txtCriterioAg" runat="server" />
    <asp:Button ID="btnBuscarAgentes" runat="server" Text="Buscar" ValidationGroup="Agentes" />
    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtCriterioAg" ValidationGroup="Agentes" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:Button ID="btnMantenimientoAgente" runat="server" Text="Agentes generadores" CausesValidation="false" />
    <asp:GridView ID="gvListaAgentes" runat="server" AutoGenerateColumns="false" DataKeyNames="idAgente" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAgente" HeaderText="Código" />
            <asp:BoundField DataField="nombreAgente" HeaderText="Agente generador" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkAgente" runat="server" />
                    <asp:Label ID="lblIdAmenazaAgente" runat="server" Text='<%# Eval("idEstudioAmenazaAgente") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkSegmento" runat="server" CommandName="VER_SEGMENTO" CommandArgument='<%# Eval("idAgente") %>' Text="Segmentos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblActivoImpactado" runat="server" Text="Activos impactados" /></h3>
    <asp:Label ID="lblBuscar1" runat="server" Text="Buscar por" />
    <asp:RadioButtonList ID="rblCriterioAc" runat="server" RepeatDirection="Horizontal">
        <asp:ListItem Value="codigo" Text="Código" Selected="True" />
        <asp:ListItem Value="descripcion" Text="Descripción" />
    </asp:RadioButtonList>
    <asp:TextBox ID="txtCriterioAc" runat="server" />
    <asp:Button ID="btnBuscarActivos" runat="server" Text="Buscar" ValidationGroup="Activos" />
    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtCriterioAc" ValidationGroup="Activos" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:Button ID="btnMantenimientoActivo" runat="server" Text="Activos impactados" CausesValidation="false" />
    <asp:GridView ID="gvListaActivos" runat="server" AutoGenerateColumns="false" DataKeyNames="idActivo" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idActivo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionActivo" HeaderText="Activo" />
            <asp:BoundField DataField="valorActivo" HeaderText="Valor" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkActivo" runat="server" />
                    <asp:Label ID="lblIdAmenazaActivo" runat="server" Text='<%# Eval("idEstudioAmenazaActivo") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:LinkButton ID="lnkTotal" runat="server" Text="Total" CausesValidation="false" />
    <asp:Label ID="lblresultadoParcial" runat="server" />
    <h3><asp:Label ID="lblConsecuencia" runat="server" Text="Consecuencias para la organización" /></h3>
    <asp:TextBox ID="txtConsecuencia" runat="server" TextMode="MultiLine" MaxLength="2000" />
    <asp:CustomValidator ID="cvConsecuencia" runat="server" ControlToValidate="txtConsecuencia" Display="Dynamic" CssClass="error" />
    <h3><asp:Label ID="lblFrecuencia" runat="server" Text="Frecuencia" /></h3>
    <asp:DropDownList ID="drpFrecuencia" runat="server" />
    <h3><asp:Label ID="lblRangoPerdida" runat="server" Text="Rango de pérdida por tipo de impacto" /></h3>
    <asp:GridView ID="gvTipoImpacto" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idTipoImpacto" HeaderText="Código" />
            <asp:BoundField DataField="descripcion" HeaderText="Tipo de impacto" />
            <asp:TemplateField HeaderText="Criterio">
                <ItemTemplate><asp:DropDownList ID="drpCriterio" runat="server" /></ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblArea" runat="server" Text="Áreas organizacionales" /></h3>
    <asp:GridView ID="gvListaAreas" runat="server" AutoGenerateColumns="false" DataKeyNames="idArea" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idArea" HeaderText="Código" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkArea" runat="server" />
                    <asp:Label ID="lblIdAmenazaArea" runat="server" Text='<%# Eval("idEstudioAmenazaArea") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioArea" runat="server" Text='<%# Eval("idEstudioArea") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblEscenario" runat="server" Text="Escenarios" /></h3>
    <asp:GridView ID="gvListaEscenarios" runat="server" AutoGenerateColumns="false" DataKeyNames="idEscenario" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEscenario" HeaderText="Código" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkEscenario" runat="server" />
                    <asp:Label ID="lblIdAmenazaEscenario" runat="server" Text='<%# Eval("idEstudioAmenazaEscenario") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioEscenario" runat="server" Text='<%# Eval("idEstudioEscenario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblIncidente" runat="server" Text="Incidentes de seguridad" /></h3>
    <asp:Button ID="btnIncidente" runat="server" Text="Nuevo incidente" CausesValidation="false" />
    <asp:Label ID="lblNoIncidentes" runat="server" Visible="false" />
    <asp:GridView ID="gvListaIncidentes" runat="server" AutoGenerateColumns="false" DataKeyNames="idIncidenteSeguridad" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idIncidenteSeguridad" HeaderText="Código" />
            <asp:BoundField DataField="descripcionIncidente" HeaderText="Incidente" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idIncidenteSeguridad") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idIncidenteSeguridad") %>' Text="Eliminar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblTipoRiesgo" runat="server" Text="Tipo de riesgo" /></h3>
    <asp:DropDownList ID="drpTipoRiesgo" runat="server" />
    <asp:Button ID="btnTipoRiesgo" runat="server" Text="Tipos de riesgo" CausesValidation="false" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
