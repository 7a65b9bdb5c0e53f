<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ResponderGuiaCumplControlesSGR.aspx.vb" Inherits="ZalsaNex.ResponderGuiaCumplControlesSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cResponderGuiaCumplControlesSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Cumplimiento de controles / Responder guía" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio:" />
    <asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Guía de cumplimiento de controles" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoAuditoria" runat="server" Visible="false" Text="No hay una auditoría abierta." />
    <asp:Label ID="lblArea" runat="server" /><br />
    <asp:Label ID="lblOficina" runat="server" /><br />
    <asp:Label ID="lblOficinaNoMonitoreada" runat="server" Visible="false" Text="La oficina no tiene amenazas con controles para verificar." />
    <table id="tblListaAmenazas" runat="server">
        <tr><td><asp:Label ID="lblAmenazas" runat="server" Text="Amenazas de la guía" /></td></tr>
        <tr><td>
            <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioAmenaza">
                <Columns>
                    <asp:TemplateField HeaderText="Amenaza">
                        <ItemTemplate>
                            <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' />
                            <asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' />
                            <asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Respondida">
                        <ItemTemplate><asp:Label ID="lblRespondida" runat="server" /></ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Responder" CausesValidation="false" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </td></tr>
        <tr><td><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></td></tr>
    </table>
    <table id="tblControles" runat="server" visible="false">
        <tr><td><asp:Label ID="lblAmenaza" runat="server" /></td></tr>
        <tr><td>
            <asp:GridView ID="gvControlesRespuesta" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idGuiaCumplControlAud">
                <Columns>
                    <asp:TemplateField HeaderText="Control">
                        <ItemTemplate>
                            <asp:Label ID="lblIdGuia" runat="server" Text='<%# Eval("idGuiaCumplControlAud") %>' Style="display:none" />
                            <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Style="display:none" />
                            <asp:Label ID="lblDescripcionControl" runat="server" Text='<%# Eval("descripcionControl") %>' Style="display:none" />
                            <asp:Label ID="lblIdCargoSupervisor" runat="server" Text='<%# Eval("idCargoSupervisor") %>' Style="display:none" />
                            <asp:Label ID="lblNombreCargoSupervisor" runat="server" Text='<%# Eval("nombreCargoSupervisor") %>' Style="display:none" />
                            <asp:Label ID="lblIdCargoEjecutor" runat="server" Text='<%# Eval("idCargoEjecutor") %>' Style="display:none" />
                            <asp:Label ID="lblNombreCargoEjecutor" runat="server" Text='<%# Eval("nombreCargoEjecutor") %>' Style="display:none" />
                            <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Text='<%# Eval("idRespuestaEmpresa") %>' Style="display:none" />
                            <asp:Label ID="lblIdEstudioAmenazaArea" runat="server" Text='<%# Eval("idEstudioAmenazaArea") %>' Style="display:none" />
                            <asp:Label ID="lblPregunta" runat="server" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Respuesta">
                        <ItemTemplate>
                            <asp:DropDownList ID="drpRespuestasMonitoreo" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpRespuestasMonitoreo_OnSelectedIndexChanged" />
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
