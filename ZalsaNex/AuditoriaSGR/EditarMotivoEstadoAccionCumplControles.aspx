<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMotivoEstadoAccionCumplControles.aspx.vb" Inherits="ZalsaNex.EditarMotivoEstadoAccionCumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMotivoEstadoAccionCumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdMotivoEstadoRecomendacion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstadoAccion" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionado" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Motivo del estado de la acción" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMantenimientoMotivoEstadoAM" runat="server" Text="Motivo del estado de la acción" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblAccionTratamiento" runat="server" />
    <asp:Label ID="lblDescripcionAccionTratamiento" runat="server" /><br />
    <table>
        <tr><td><asp:Label ID="lblDescripcionMotivo" runat="server" Text="Motivo *" /></td>
            <td><asp:TextBox ID="txtDescripcionMotivo" runat="server" TextMode="MultiLine" Rows="3" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDescripcionMotivo" runat="server" ControlToValidate="txtDescripcionMotivo" Display="Dynamic" ErrorMessage="Este campo es obligatorio." /></td></tr>
    </table>
    <asp:Button ID="btnAgregarMotivo" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroMotivo" runat="server" Text="Agregar otro motivo" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
