<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ResponderGuiaCumplimientoNormas.aspx.vb" Inherits="ZalsaNex.ResponderGuiaCumplimientoNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cResponderGuiaCumplimientoNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de normas / Responder guía" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guía de cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoAuditoria" runat="server" Visible="false" Text="No hay una auditoría abierta." />
    <asp:Label ID="lblArea" runat="server" /><br />
    <asp:Label ID="lblOficina" runat="server" /><br />
    <asp:Label ID="lblOficinaNoAuditada" runat="server" Visible="false" Text="La guía de esta oficina aún no se ha generado." />
    <table id="tblListaCapitulos" runat="server">
        <tr><td><asp:Label ID="lblCapitulos" runat="server" Text="Capítulos de la guía" /></td></tr>
        <tr><td>
            <asp:GridView ID="gvListaCapitulos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idCapitulo">
                <Columns>
                    <asp:TemplateField HeaderText="Capítulo">
                        <ItemTemplate>
                            <asp:Label ID="lblIdCapitulo" runat="server" Text='<%# Eval("idCapitulo") %>' />
                            <asp:Label ID="lblDescripcionCapitulo" runat="server" Text='<%# Eval("descripcionCapitulo") %>' />
                            <asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Respondida">
                        <ItemTemplate><asp:Label ID="lblRespondida" runat="server" /></ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idCapitulo") %>' Text="Responder" CausesValidation="false" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </td></tr>
        <tr><td><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></td></tr>
    </table>
    <table id="tblNormas" runat="server" visible="false">
        <tr><td><asp:Label ID="lblCapitulo" runat="server" /></td></tr>
        <tr><td>
            <asp:GridView ID="gvNormasRespuesta" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idGuiaCumplimientoNorma">
                <Columns>
                    <asp:TemplateField HeaderText="Norma">
                        <ItemTemplate>
                            <asp:Label ID="lblIdGuia" runat="server" Text='<%# Eval("idGuiaCumplimientoNorma") %>' Style="display:none" />
                            <asp:Label ID="lblIdNorma" runat="server" Text='<%# Eval("idNorma") %>' Style="display:none" />
                            <asp:Label ID="lblDescripcionNorma" runat="server" Text='<%# Eval("descripcionNorma") %>' Style="display:none" />
                            <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Text='<%# Eval("idRespuestaEmpresa") %>' Style="display:none" />
                            <asp:Label ID="lblPregunta" runat="server" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Respuesta">
                        <ItemTemplate>
                            <asp:DropDownList ID="drpRespuestas" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpRespuestas_OnSelectedIndexChanged" />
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
    <asp:Button ID="btnVolverDos" runat="server" Text="Guardar y volver" Visible="false" CausesValidation="false" />
</asp:Content>
