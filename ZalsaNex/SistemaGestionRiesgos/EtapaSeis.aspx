<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EtapaSeis.aspx.vb" Inherits="ZalsaNex.EtapaSeis" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEtapaSeis" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 6 &gt; Generar las guías de autocontrol" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 6" /></div>
    <div><asp:Label ID="lblElaborarGuiaAutocontrol" runat="server" Text="Elaborar las guías de autocontrol" /></div>
    <table id="tblOpciones" runat="server">
        <tr>
            <td><asp:ImageButton ID="imgGenerarGuias" runat="server" AlternateText="Generar guías" /></td>
            <td><asp:LinkButton ID="lnkUrlGenerarGuias" runat="server" Text="Generar las guías de autocontrol" CausesValidation="false" /></td>
            <td><asp:Label ID="lblElaborarGuiaAuto" runat="server" Text="Asigne a cada control del área el cargo que lo ejecuta y el que lo supervisa." /></td>
        </tr>
        <tr>
            <td><asp:ImageButton ID="imgReportes" runat="server" AlternateText="Reportes" /></td>
            <td><asp:LinkButton ID="lnkUrlReporteEtapaSeis" runat="server" Text="Reportes de la etapa 6" CausesValidation="false" /></td>
            <td><asp:Label ID="lblReportesEtapaSeis" runat="server" Text="Reportes de responsabilidades y controles por área." /></td>
        </tr>
    </table>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
