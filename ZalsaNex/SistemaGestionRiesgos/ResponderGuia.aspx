<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ResponderGuia.aspx.vb" Inherits="ZalsaNex.ResponderGuia" MasterPageFile="~/MenuSGR.master" %>
<asp:Content ID="cResponderGuia" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Responder" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblGuiaCumplimientoControlesXOficina" runat="server" Text="Guía de autoaseguramiento de los controles de la oficina" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoMonitoreo" runat="server" Text="El estudio no tiene un monitoreo abierto." Visible="false" CssClass="error" />
    <asp:Label ID="lblArea" runat="server" /><br />
    <asp:Label ID="lblOficina" runat="server" /><br />
    <asp:Label ID="lblOficinaNoMonitoreada" runat="server" Text="La oficina no tiene amenazas con controles para monitorear." Visible="false" />
    <table id="tblListaAmenazas" runat="server">
        <tr><td>
            <asp:Label ID="lblAmenazas" runat="server" Text="Amenazas de la guía" />
            <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
                    <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
                    <asp:TemplateField HeaderText="Respondida">
                        <ItemTemplate>
                            <asp:Label ID="lblRespondida" runat="server" />
                            <asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Responder" CausesValidation="false" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </td></tr>
    </table>
    <table id="tblControles" runat="server" visible="false">
        <tr><td>
            <asp:Label ID="lblAmenaza" runat="server" />
            <asp:GridView ID="gvControlesRespuesta" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:TemplateField HeaderText="Pregunta">
                        <ItemTemplate>
                            <asp:Label ID="lblPregunta" runat="server" />
                            <asp:Label ID="lblIdGuia" runat="server" Text='<%# Eval("idGuiaAutoaseguramientoControl") %>' Style="display:none" />
                            <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' Style="display:none" />
                            <asp:Label ID="lblDescripcionControl" runat="server" Text='<%# Eval("descripcionControl") %>' Style="display:none" />
                            <asp:Label ID="lblIdCargoSupervisor" runat="server" Text='<%# Eval("idCargoSupervisor") %>' Style="display:none" />
                            <asp:Label ID="lblNombreCargoSupervisor" runat="server" Text='<%# Eval("nombreCargoSupervisor") %>' Style="display:none" />
                            <asp:Label ID="lblIdCargoEjecutor" runat="server" Text='<%# Eval("idCargoEjecutor") %>' Style="display:none" />
                            <asp:Label ID="lblNombreCargoEjecutor" runat="server" Text='<%# Eval("nombreCargoEjecutor") %>' Style="display:none" />
                            <asp:Label ID="lblIdEstudioAmenazaArea" runat="server" Text='<%# Eval("idEstudioAmenazaArea") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Respuesta">
                        <ItemTemplate>
                            <asp:DropDownList ID="drpRespuestasMonitoreo" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpRespuestasMonitoreo_OnSelectedIndexChanged" />
                            <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Text='<%# Eval("idRespuestaEmpresa") %>' Style="display:none" />
                        </ItemTemplate>
                    </asp:TemplateField>
                    <asp:TemplateField HeaderText="Comentario">
                        <ItemTemplate><asp:TextBox ID="txtComentario" runat="server" TextMode="MultiLine" Text='<%# Eval("comentario") %>' /></ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </td></tr>
    </table>
    <asp:Button ID="btnVolverDos" runat="server" Text="Guardar y volver a las amenazas" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
