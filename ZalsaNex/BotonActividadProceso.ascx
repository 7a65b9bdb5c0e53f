<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="BotonActividadProceso.ascx.vb" Inherits="ZalsaNex.BotonActividadProceso" %>
<div class="actividad">
    <asp:ImageButton ID="imgImagenActividad" runat="server" />
    <asp:LinkButton ID="lnkUrlDestino" runat="server" />
    <asp:Label ID="lblEstadoActividad" runat="server" />
</div>
