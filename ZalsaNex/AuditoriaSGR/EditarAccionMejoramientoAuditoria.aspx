<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAccionMejoramientoAuditoria.aspx.vb" Inherits="ZalsaNex.EditarAccionMejoramientoAuditoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAccionMejoramientoAuditoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstadoAccion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Acción de mejoramiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPasoEtapa" runat="server" />
    <h2><asp:Label ID="lblEditarAccionesTratamiento" runat="server" Text="Acción de mejoramiento del incumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosCapitulo" runat="server" /><br />
    <asp:GridView ID="gvMotivosIncumplimiento" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idMotivoIncumplimientoSgr" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo de incumplimiento" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnRelacionarAcciones" runat="server" Text="Relacionar acciones existentes" CausesValidation="false" />
    <asp:GridView ID="gvListaAccionesTratamiento" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionMejoramientoAuditoria" HeaderText="Código" />
            <asp:TemplateField HeaderText="Acción">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAccion" runat="server" CommandName="VER ACCIONES" CommandArgument='<%# Eval("idAccionMejoramientoAuditoria") %>' Text='<%# Eval("descripcionAccion") %>' CausesValidation="false" />
                    <asp:Label ID="lblDescripcionAccion" runat="server" Text='<%# Eval("descripcionAccion") %>' Style="display:none" />
                    <asp:Label ID="lblDetalleAccion" runat="server" Text='<%# Eval("detalleAccion") %>' Style="display:none" />
                    <asp:Label ID="lblIdPrioridad" runat="server" Text='<%# Eval("idPrioridad") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolverConsulta" runat="server" Text="Volver" CausesValidation="false" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblDescAccionTratamiento" runat="server" Text="Acción de mejoramiento" /><asp:Label ID="lblAsterisco" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtDescAccionTratamiento" runat="server" MaxLength="500" Columns="60" />
                <asp:CustomValidator ID="cvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccionTratamiento" Display="Dynamic" />
                <asp:RequiredFieldValidator ID="rfvDescAccionTratamiento" runat="server" ControlToValidate="txtDescAccionTratamiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblDescripcionObligatorio" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblDetalleAccionTratamiento" runat="server" Text="Descripción detallada" /><asp:Label ID="lblAsterisco0" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtDetalleAccionTratamiento" runat="server" TextMode="MultiLine" Rows="4" Columns="60" MaxLength="2000" />
                <asp:CustomValidator ID="cvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccionTratamiento" Display="Dynamic" />
                <asp:RequiredFieldValidator ID="rfvDetalleAccionTratamiento" runat="server" ControlToValidate="txtDetalleAccionTratamiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblDetalleRecomendacionObligatorio" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblAlternativaTratamiento" runat="server" Text="Alternativa de tratamiento" /><asp:Label ID="lblAsterisco1" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpAlternativaTratamiento" runat="server" />
                <asp:RequiredFieldValidator ID="rfvAlternativa" runat="server" ControlToValidate="drpAlternativaTratamiento" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblPrioridad" runat="server" Text="Prioridad" /><asp:Label ID="lblAsterisco2" runat="server" Text="*" /></td>
            <td><asp:DropDownList ID="drpPrioridad" runat="server" />
                <asp:RequiredFieldValidator ID="rfvPrioridad" runat="server" ControlToValidate="drpPrioridad" ErrorMessage="Este campo es obligatorio." Display="Dynamic" /></td></tr>
    </table>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar otra acción" CausesValidation="false" />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
