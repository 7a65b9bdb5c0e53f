<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAmenazasEstudio.aspx.vb" Inherits="ZalsaNex.ListarAmenazasEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAmenazasEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Documentación de las amenazas" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblAmenazasEstudio" runat="server" Text="Amenazas del estudio" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblEscenariosSinRelacionar" runat="server" CssClass="error" Visible="false" /><br />
    <asp:Label ID="lblAreasSinRelacionar" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" DataKeyNames="idEstudioAmenaza" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Documentada">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkDocumentar" runat="server" CommandName="DOCUMENTAR" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Documentar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="2" Text="Documentación de las amenazas" />
        <asp:ListItem Value="3" Text="Amenazas por dependencia" />
        <asp:ListItem Value="4" Text="Amenazas por escenario" />
        <asp:ListItem Value="5" Text="Amenazas por riesgo" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
