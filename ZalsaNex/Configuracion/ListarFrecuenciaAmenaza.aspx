<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarFrecuenciaAmenaza.aspx.vb" Inherits="ZalsaNex.ListarFrecuenciaAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarFrecuenciaAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMetodo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdProbabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Frecuencia de ocurrencia de amenazas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblListadoFrecuenciaOcurrencia" runat="server" Text="Frecuencias de ocurrencia de amenazas" /></h2>
    <asp:Label ID="lblMetodo" runat="server" Text="Método de evaluación: " /><asp:Label ID="lblEstandarEval" runat="server" /><br />
    <asp:Label ID="lblFrecuenciaAmenaza" runat="server" Visible="false" />
    <asp:GridView ID="gvListaFrecuenciaAmenaza" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="20" DataKeyNames="idFrecuencia" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="Probabilidad" HeaderText="Probabilidad" />
            <asp:BoundField DataField="valorProbabilidad" HeaderText="Valor" />
            <asp:BoundField DataField="Frecuencia" HeaderText="Frecuencia" />
            <asp:BoundField DataField="numeroVecesAno" HeaderText="Veces por año" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idFrecuencia") %>' Text="Editar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
