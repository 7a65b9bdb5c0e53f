<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarSegmentos.aspx.vb" Inherits="ZalsaNex.ListarSegmentos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarSegmentos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdSegmento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAgente" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Agentes generadores &gt; Segmentos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoSegmento" runat="server" Text="Segmentos del agente generador" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblAgenteG" runat="server" Text="Agente generador" /><asp:Label ID="lblNombreAgenteG" runat="server" /><br />
    <asp:Label ID="lblNoSegmento" runat="server" Visible="false" />
    <asp:GridView ID="gvListaSegmentos" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idSegmento" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idSegmento" HeaderText="Código" />
            <asp:BoundField DataField="nombreSegmento" HeaderText="Segmento" />
            <asp:BoundField DataField="descripcionSegmento" HeaderText="Descripción" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idSegmento") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idSegmento") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el segmento?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnAgregarSegmento" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
