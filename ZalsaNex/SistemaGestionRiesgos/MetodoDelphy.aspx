<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MetodoDelphy.aspx.vb" Inherits="ZalsaNex.MetodoDelphy" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMetodoDelphy" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblNumParticipantes" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Priorizar las categorías de riesgo" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMetodoDelphy" runat="server" Text="Método Delphi" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" />
    <asp:Label ID="lblNumeroParticipantes" runat="server" Text="Número de participantes" />
    <asp:TextBox ID="txtNumeroParticipantes" runat="server" MaxLength="3" />
    <asp:RequiredFieldValidator ID="rfvNumeroParticipantes" runat="server" ControlToValidate="txtNumeroParticipantes" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:CustomValidator ID="cvNumeroParticipantes" runat="server" ControlToValidate="txtNumeroParticipantes" Display="Dynamic" CssClass="error" />
    <asp:GridView ID="gvRiesgos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Riesgo">
                <ItemTemplate>
                    <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                    <asp:Label ID="lblContadorRiesgo" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
        </Columns>
    </asp:GridView>
    <asp:GridView ID="gvDelphy" runat="server" AutoGenerateColumns="true" ShowHeader="false" CssClass="grilla" />
    <asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Rangos de la evaluación Delphi" />
        <asp:ListItem Value="2" Text="Resultados de la evaluación Delphi" />
    </asp:DropDownList>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <br />
    <asp:Button ID="btnEvaluar" runat="server" Text="Evaluar" />
    <asp:Button ID="btnCalcularDatos" runat="server" Text="Calcular" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
