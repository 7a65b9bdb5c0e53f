<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ValidacionHallazgoCumplNorma.aspx.vb" Inherits="ZalsaNex.ValidacionHallazgoCumplNorma" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cValidacionHallazgoCumplNorma" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapituloOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdHallazgoCumplimientoNorma" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Hallazgos / Validación del hallazgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Validación del hallazgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDatosOficina" runat="server" /><br />
    <asp:Label ID="lblDatosCapitulo" runat="server" /><br />
    <asp:Label ID="lblHallazgo" runat="server" Text="Hallazgo" />
    <asp:GridView ID="gvHallazgos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idHallazgoCumplimientoNorma" HeaderText="Código" />
            <asp:BoundField DataField="descripcionHallazgo" HeaderText="Hallazgo" />
            <asp:BoundField DataField="recomendacion" HeaderText="Recomendación" />
        </Columns>
    </asp:GridView>
    <table>
        <tr><td><asp:Label ID="lblAuditor" runat="server" Text="Auditor" /></td>
            <td><asp:TextBox ID="txtAuditor" runat="server" Columns="40" /></td></tr>
        <tr><td><asp:Label ID="lblFecha" runat="server" Text="Fecha de revisión" /></td>
            <td><asp:TextBox ID="txtFechaRevision" runat="server" />
                <asp:Button ID="btnSeleccionarFecha" runat="server" Text="..." CausesValidation="false" />
                <asp:Calendar ID="cdFecha" runat="server" Visible="false" /></td></tr>
        <tr><td><asp:Label ID="lblRevisado" runat="server" Text="Revisado con" /></td>
            <td><asp:TextBox ID="txtRevisado" runat="server" Columns="40" /></td></tr>
        <tr><td><asp:Label ID="lblAcepatdo" runat="server" Text="Aceptado" /></td>
            <td><asp:RadioButtonList ID="rbtAceptado" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="1" Text="Sí" />
                    <asp:ListItem Value="2" Text="No" />
                </asp:RadioButtonList></td></tr>
    </table>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
