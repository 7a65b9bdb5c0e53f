<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilRICategoriaRiesgoNivelCuatro.aspx.vb" Inherits="ZalsaNex.PerfilRICategoriaRiesgoNivelCuatro" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilRICategoriaRiesgoNivelCuatro" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCategoriaRiesgo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdNivel" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdRango" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdRiesgoAmenazaEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Perfil de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblIndicadoresRangoPerdida" runat="server" Text="Amenazas del rango de pérdida" /></div>
    <div><asp:Label ID="lblDatosCategoria" runat="server" Text="Datos de la categoría" /></div>
    <div><asp:Label ID="lblNombreCategoria" runat="server" Text="Categoría:" /></div>
    <div><asp:Label ID="lblCategoria" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNuneroTotalAmenazas" runat="server" Text="Número total de amenazas:" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRiesgoCategoria" runat="server" Text="Riesgo inherente de la categoría:" /></div>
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
