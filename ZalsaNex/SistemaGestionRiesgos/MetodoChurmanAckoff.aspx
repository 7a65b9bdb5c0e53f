<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MetodoChurmanAckoff.aspx.vb" Inherits="ZalsaNex.MetodoChurmanAckoff" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMetodoChurmanAckoff" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblNumParticipantes" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Priorizar las categorías de riesgo" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMetodoChurman" runat="server" Text="Método Churchman-Ackoff" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblNumeroParticipantes" runat="server" Text="Número de participantes" />
    <asp:TextBox ID="txtNumeroParticipantes" runat="server" MaxLength="3" />
    <asp:RequiredFieldValidator ID="rfvNumeroParticipantes" runat="server" ControlToValidate="txtNumeroParticipantes" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:CustomValidator ID="cvNumeroParticipantes" runat="server" ControlToValidate="txtNumeroParticipantes" Display="Dynamic" CssClass="error" />
    <table>
        <tr>
            <td style="vertical-align:top">
                <asp:GridView ID="gvCategoriaSeleccionada" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
            </td>
            <td style="vertical-align:top">
                <asp:GridView ID="gvCalificacion" runat="server" AutoGenerateColumns="false" DataKeyNames="idEstudioCategoria" CssClass="grilla" Visible="false">
                    <Columns>
                        <asp:TemplateField HeaderText="Puntaje">
                            <ItemTemplate><asp:Label ID="lblPuntaje" runat="server" /></ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="posicionCategoria" HeaderText="Posición" />
                        <asp:TemplateField HeaderText="Impacto promedio">
                            <ItemTemplate>
                                <asp:Label ID="lblImpacto" runat="server" Text='<%# Eval("promedioImpacto") %>' Style="display:none" />
                                <asp:Label ID="lblPromedioImpacto" runat="server" />
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
