<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarPerfilRI.aspx.vb" Inherits="ZalsaNex.SeleccionarPerfilRI" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarPerfilRI" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblPerfilRI" runat="server" Text="Perfil de riesgo inherente" /></div>
    <div><uc:BotonActividadProceso ID="bapCategoria" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapArea" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapEscenario" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapAgente" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapSegmento" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
