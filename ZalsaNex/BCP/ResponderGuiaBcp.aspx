<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ResponderGuiaBcp.aspx.vb" Inherits="ZalsaNex.ResponderGuiaBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cResponderGuiaBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCrtica" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoMonitoreo" runat="server" Visible="false" Text="No Monitoreo" />
    <asp:Label ID="lblArea" runat="server" />
    <asp:Label ID="lblOficina" runat="server" />
    <asp:Label ID="lblOficinaNoMonitoreada" runat="server" Text="Oficina No Monitoreada" />
    <table id="tblListaActividades" runat="server"><tr><td>
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkResponder" runat="server" CommandName="RESPONDER" CommandArgument='<%# Eval("idActividadCritica") %>' Text="Responder" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idActividadCritica" HeaderText="Id" />
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:TemplateField HeaderText="Respondida"><ItemTemplate><asp:Label ID="lblRespondida" runat="server" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("respondida") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
    </td></tr></table>
    <asp:Label ID="lblActividades" runat="server" />
    <table id="tblRequerimientos" runat="server" Visible="false"><tr><td>
    <asp:Label ID="lblRequerimiento" runat="server" Text="Requerimiento" />
    <asp:GridView ID="gvRequerimientosRespuesta" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Pregunta"><ItemTemplate><asp:Label ID="lblPregunta" runat="server" /><asp:Label ID="lblIdGuia" runat="server" Text='<%# Eval("idGuiaCumplimientoRequerimiento") %>' Style="display:none" /><asp:Label ID="lblIdRequerimientoBcp" runat="server" Text='<%# Eval("idRequerimientoBcp") %>' Style="display:none" /><asp:Label ID="lblDescripcionRequerimiento" runat="server" Text='<%# Eval("descripcionRequerimiento") %>' Style="display:none" /><asp:Label ID="lblIdArea" runat="server" Text='<%# Eval("idArea") %>' Style="display:none" /><asp:Label ID="lblIdRespuestaEmpresa" runat="server" Text='<%# Eval("idRespuestaEmpresa") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Respuesta"><ItemTemplate><asp:DropDownList ID="drpRespuestasMonitoreo" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpRespuestasMonitoreo_OnSelectedIndexChanged" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Comentario"><ItemTemplate><asp:TextBox ID="txtComentario" runat="server" Text='<%# Eval("comentario") %>' /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolverDos" runat="server" Visible="false" Text="Volver Dos" />
    </td></tr></table>
</asp:Content>
