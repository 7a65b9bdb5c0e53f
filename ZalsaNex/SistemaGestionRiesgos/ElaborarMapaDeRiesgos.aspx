<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ElaborarMapaDeRiesgos.aspx.vb" Inherits="ZalsaNex.ElaborarMapaDeRiesgos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cElaborarMapaDeRiesgos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblMapaRiesgos" runat="server" Text="Mapa de riesgos" /></div>
    <div><uc:BotonActividadProceso ID="bapMatrizEscenariosVsAreasOrganizacionales" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapMatrizEscenariosVsCategoriasRiesgo" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapMatrizAreasOrganizacionalesVsCategoriasRiesgo" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapMatricesDeRiesgo" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapObjetivosControlEscenarios" runat="server" /></div>
    <div><uc:BotonActividadProceso ID="bapObjetivosControlAmenazas" runat="server" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
