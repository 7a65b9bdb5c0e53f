<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarEstadoAccionMejCumplNormas.aspx.vb" Inherits="ZalsaNex.SeleccionarEstadoAccionMejCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarEstadoAccionMejCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Estado de las acciones" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Estado de las acciones de mejoramiento del capítulo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosCapitulo" runat="server" />
    <table id="tblAcciones" runat="server">
        <tr><td>
            <asp:GridView ID="gvAcciones" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:TemplateField HeaderText="Código">
                        <ItemTemplate>
                            <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Text='<%# Eval("idAccionMejoramientoAuditoria") %>' />
                            <asp:Label ID="lblIdEstadoAccion" runat="server" Text='<%# Eval("idEstadoAccion") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
                    <asp:TemplateField HeaderText="Estado">
                        <ItemTemplate>
                            <asp:DropDownList ID="drpEstadoAccion" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpEstadoAccion_OnSelectedIndexChanged" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Comentario">
                        <ItemTemplate>
                            <asp:TextBox ID="txtComentario" runat="server" Text='<%# Eval("comentario") %>' TextMode="MultiLine" Rows="2" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </td></tr>
    </table>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
