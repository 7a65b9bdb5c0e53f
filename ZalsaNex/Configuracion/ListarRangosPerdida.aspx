<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRangosPerdida.aspx.vb" Inherits="ZalsaNex.ListarRangosPerdida" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRangosPerdida" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMetodo" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Rangos de pérdida" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListaRangoPerdida" runat="server" Text="Rangos de pérdida" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMetodo" runat="server" Text="Método de evaluación: " /><asp:Label ID="lblNombreMetodo" runat="server" /><br />
    <asp:Label ID="lblTipoImpacto" runat="server" Text="Tipo de impacto: " /><asp:Label ID="lblNombreTipoImpacto" runat="server" /><br />
    <asp:Label ID="lblMillon" runat="server" Text="Valores en millones" />
    <asp:Label ID="lblRangoPerdida" runat="server" Visible="false" />
    <asp:GridView ID="gvListaRangoPerdida" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idRango" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="texto" HeaderText="Impacto" />
            <asp:BoundField DataField="Criterio" HeaderText="Descripción" />
            <asp:BoundField DataField="valorInicial" HeaderText="Valor inicial" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="valorFinal" HeaderText="Valor final" DataFormatString="{0:N2}" />
            <asp:BoundField DataField="puntoMedio" HeaderText="Punto medio" DataFormatString="{0:N2}" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idRango") %>' Text="Editar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnConfigurar" runat="server" Text="Configurar rangos" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
