<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMotivoIncSGR.aspx.vb" Inherits="ZalsaNex.EditarMotivoIncSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMotivoIncSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdMotivoIncumplimientoSgr" runat="server" Style="display:none" />
    <asp:Label ID="lblIdGuia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio:" />
    <asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Motivo de incumplimiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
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
