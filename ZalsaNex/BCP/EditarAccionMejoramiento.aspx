<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAccionMejoramiento.aspx.vb" Inherits="ZalsaNex.EditarAccionMejoramiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAccionMejoramiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstadoAccion" runat="server" Style="display:none" />
    <asp:Label ID="lblRutaEtapa" runat="server" Text="Ruta Etapa" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" />
    <asp:Label ID="lblNoAcciones" runat="server" />
    <asp:GridView ID="gvMotivosIncumplimiento" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnRelacionarAcciones" runat="server" CausesValidation="false" Text="Relacionar Acciones" />
    <asp:GridView ID="gvListaAccionesMejoramiento" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnVolverConsulta" runat="server" CausesValidation="false" Visible="false" Text="Volver Consulta" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDescAccion" runat="server" Text="Desc Accion" />
    <asp:Label ID="lblAsterisco" runat="server" Text="Asterisco" />
    <asp:TextBox ID="txtDescAccion" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:CustomValidator ID="cvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccion" Display="Dynamic" />
    <asp:RequiredFieldValidator ID="rfvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccion" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="Descripcion Obligatorio" />
    <asp:Label ID="lblDetalleAccion" runat="server" Text="Detalle Accion" />
    <asp:Label ID="lblAsterisco0" runat="server" Text="Asterisco0" />
    <asp:TextBox ID="txtDetalleAccion" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:CustomValidator ID="cvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccion" Display="Dynamic" />
    <asp:RequiredFieldValidator ID="rfvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccion" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDetalleRecomendacionObligatorio" runat="server" Text="Detalle Recomendacion Obligatorio" />
    <asp:Label ID="lblAlternativaTratamiento" runat="server" Text="Alternativa Tratamiento" />
    <asp:Label ID="lblAsterisco1" runat="server" Text="Asterisco1" />
    <asp:Label ID="lblPrioridad" runat="server" Text="Prioridad" />
    <asp:Label ID="lblAsterisco2" runat="server" Text="Asterisco2" />
    <asp:DropDownList ID="drpAlternativaTratamiento" runat="server" />
    <asp:DropDownList ID="drpPrioridad" runat="server" />
    <asp:RequiredFieldValidator ID="rfvAlternativa" runat="server" ControlToValidate="drpAlternativaTratamiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:RequiredFieldValidator ID="rfvPrioridad" runat="server" ControlToValidate="drpPrioridad" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Button ID="btnAgregar" runat="server" CausesValidation="false" Text="Agregar" />
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
