<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarEspecificacionesDeControl.aspx.vb" Inherits="ZalsaNex.EditarEspecificacionesDeControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarEspecificacionesDeControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdImplantacionControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Definir las especificaciones de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.4" /></div>
    <div><asp:Label ID="lblDefinirEspecificaciones" runat="server" Text="Especificaciones del control" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvDatosControl" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="detalleControl" HeaderText="Detalle" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblImplantacion" runat="server" Text="Implantación" /></div>
    <div><asp:Label ID="lblPuntoImplantacion" runat="server" Text="Punto de implantación" /></div>
    <div><asp:TextBox ID="txtPuntoActivacion" runat="server" MaxLength="500" /></div>
    <div><asp:Label ID="lblCargo" runat="server" Text="Responsable" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Área" /></div>
    <div><asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblSeleccioncargo" runat="server" Text="Cargo" /></div>
    <div><asp:DropDownList ID="drpCargo" runat="server" /></div>
    <div><asp:Label ID="lblFecha" runat="server" Text="Fecha de definición (dd/mm/aaaa)" /></div>
    <div><asp:TextBox ID="txtFecha" runat="server" /></div>
    <div><asp:Button ID="btnSeleccionarFecha" runat="server" Text="..." CausesValidation="false" /></div>
    <div><asp:Calendar ID="cdFecha" runat="server" Visible="false" /></div>
    <div><asp:CustomValidator ID="cvValidadorFecha" runat="server" ControlToValidate="txtFecha" ErrorMessage="Fecha no válida" Text="Fecha no válida" Display="Dynamic" /></div>
    <div><asp:Label ID="lblFormatoFecha" runat="server" Visible="false" CssClass="mensaje" Text="El formato de la fecha es dd/mm/aaaa" /></div>
    <div><asp:Label ID="lblCriterios" runat="server" Text="Criterios de activación" /></div>
    <div><asp:Label ID="lblCriterioActivacion" runat="server" Text="Criterio de activación" /></div>
    <div><asp:Label ID="lblMensaje" runat="server" Text="Mensaje de activación" /></div>
    <div><asp:TextBox ID="txtCriterioA" runat="server" TextMode="MultiLine" Rows="3" /></div>
    <div><asp:TextBox ID="txtMensaje" runat="server" TextMode="MultiLine" Rows="3" /></div>
    <div><asp:Label ID="lblAccionesC" runat="server" Text="Acciones correctivas" /></div>
    <div><asp:Label ID="lblEvidencias" runat="server" Text="Evidencias de activación" /></div>
    <div><asp:TextBox ID="txtAccionesC" runat="server" TextMode="MultiLine" Rows="3" /></div>
    <div><asp:TextBox ID="txtEvidencias" runat="server" TextMode="MultiLine" Rows="3" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
