<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMotivoEstadoAccionTratamiento.aspx.vb" Inherits="ZalsaNex.EditarMotivoEstadoAccionTratamiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMotivoEstadoAccionTratamiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdMotivoEstadoRecomendacion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstadoAccion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblSeleccionado" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaCuatro" runat="server" Text="Etapa 4 &gt; Ejecutar el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblRutaSiete" runat="server" Text="Etapa 7 &gt; Ejecutar el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoCuatro" runat="server" Text="Paso 4.4" Visible="false" /></div>
    <div><asp:Label ID="lblPasoSiete" runat="server" Text="Paso 7.3" Visible="false" /></div>
    <div><asp:Label ID="lblMantenimientoMotivoEstadoAT" runat="server" Text="Motivo del estado de la acción de tratamiento" Visible="false" /></div>
    <div><asp:Label ID="lblMantenimientoMotivoEstadoAM" runat="server" Text="Motivo del estado de la acción de mejoramiento" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblAccionTratamiento" runat="server" Text="" /></div>
    <div><asp:Label ID="lblDescripcionAccionTratamiento" runat="server" Text="" /></div>
    <div><asp:Label ID="lblDescripcionMotivo" runat="server" Text="Motivo" /></div>
    <div><asp:TextBox ID="txtDescripcionMotivo" runat="server" TextMode="MultiLine" Rows="3" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescripcionMotivo" runat="server" ControlToValidate="txtDescripcionMotivo" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Button ID="btnAgregarMotivo" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtroMotivo" runat="server" Text="Adicionar otro motivo" CausesValidation="false" Visible="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
