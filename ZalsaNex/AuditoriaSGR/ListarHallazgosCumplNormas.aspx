<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarHallazgosCumplNormas.aspx.vb" Inherits="ZalsaNex.ListarHallazgosCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarHallazgosCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapituloOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Hallazgos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Hallazgos del capítulo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosOficina" runat="server" /><br />
    <asp:Label ID="lblDatosCapitulo" runat="server" />
    <asp:GridView ID="gvHallazgos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idHallazgoCumplimientoNorma">
        <Columns>
            <asp:BoundField DataField="idHallazgoCumplimientoNorma" HeaderText="Código" />
            <asp:BoundField DataField="descripcionHallazgo" HeaderText="Hallazgo" />
            <asp:BoundField DataField="detalleHallazgo" HeaderText="Detalle" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR HALLAZGO" CommandArgument='<%# Eval("idHallazgoCumplimientoNorma") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkAnalisis" runat="server" CommandName="ANALISIS HALLAZGO" CommandArgument='<%# Eval("idHallazgoCumplimientoNorma") %>' Text="Análisis" CausesValidation="false" />
                    <asp:LinkButton ID="lnkValidacion" runat="server" CommandName="VALIDACION HALLAZGO" CommandArgument='<%# Eval("idHallazgoCumplimientoNorma") %>' Text="Validación" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar hallazgo" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
