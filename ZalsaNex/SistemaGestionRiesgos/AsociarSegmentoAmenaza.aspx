<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AsociarSegmentoAmenaza.aspx.vb" Inherits="ZalsaNex.AsociarSegmentoAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAsociarSegmentoAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAgente" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Segmentos del agente generador" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblAsociarAmenazaSegmento" runat="server" Text="Asociar segmentos a la amenaza" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblNombreAmenaza" runat="server" /><asp:Label ID="lblDescripcionAmenaza" runat="server" /><br />
    <asp:Label ID="lblNombreAgente" runat="server" /><asp:Label ID="lblDescripcionAgente" runat="server" /><br />
    <asp:Label ID="lblSegmento" runat="server" Text="Segmentos" />
    <asp:Button ID="btnMantenimientoSegmentos" runat="server" Text="Segmentos" CausesValidation="false" />
    <asp:Label ID="lblNoSegmentos" runat="server" Visible="false" />
    <asp:GridView ID="gvListaSegmentos" runat="server" AutoGenerateColumns="false" DataKeyNames="idSegmento" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idSegmento" HeaderText="Código" />
            <asp:BoundField DataField="nombreSegmento" HeaderText="Segmento" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSegmento" runat="server" />
                    <asp:Label ID="lblIdAmenazaSegmento" runat="server" Text='<%# Eval("idEstudioAmenazaSegmento") %>' Style="display:none" />
                    <asp:Label ID="lblIdAgente" runat="server" Text='<%# Eval("idAgente") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
