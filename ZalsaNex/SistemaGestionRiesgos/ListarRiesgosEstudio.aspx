<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRiesgosEstudio.aspx.vb" Inherits="ZalsaNex.ListarRiesgosEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRiesgosEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCat" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Asignar amenazas a los riesgos" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblAsignarAmenazasRiesgos" runat="server" Text="Asignar amenazas a las categorías de riesgo críticas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoCategoria" runat="server" Visible="false" />
    <asp:GridView ID="gvListaRiesgos" runat="server" AutoGenerateColumns="false" DataKeyNames="idEstudioCategoria" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="identificadorDescripcion" HeaderText="Categoría de riesgo" />
            <asp:TemplateField HeaderText="Estado">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("estado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idEstudioCategoria") %>' Text="Asignar amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="2" Text="Amenazas posibles por riesgo crítico" />
        <asp:ListItem Value="3" Text="Amenazas seleccionadas por categoría" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
