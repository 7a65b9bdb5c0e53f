<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRIAreaOrganizacionalNivelCuatro.aspx.vb" Inherits="ZalsaNex.PerfilRIAreaOrganizacionalNivelCuatro" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRIAreaOrganizacionalNivelCuatro" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivel" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdRango" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblIndicadoresRangoPerdida" runat="server" Text="Distribución de amenazas por rango de pérdida" /></div>
    <div><asp:Label ID="lblDatosArea" runat="server" Text="Datos del área" /></div>
    <div><asp:Label ID="lblNombreArea" runat="server" Text="Área:" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNuneroTotalAmenazas" runat="server" Text="Número total de amenazas:" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRiesgoArea" runat="server" Text="Riesgo inherente del área:" /></div>
    <div><asp:Label ID="lblRiesgoInherente" runat="server" Text="" /></div>
    <div><asp:Label ID="lblSignificadoRiesgoInherente" runat="server" Text="Significado del riesgo inherente:" /></div>
    <div><asp:Label ID="lblSignificadoRiesgo" runat="server" Text="" /></div>
    <div><asp:GridView ID="gvAmenazasPorRangoPerdida" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay amenazas en este rango de pérdida">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="RiesgoInherente" HeaderText="Riesgo inherente" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
