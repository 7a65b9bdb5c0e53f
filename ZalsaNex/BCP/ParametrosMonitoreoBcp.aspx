<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ParametrosMonitoreoBcp.aspx.vb" Inherits="ZalsaNex.ParametrosMonitoreoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cParametrosMonitoreoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblParametros" runat="server" Text="Parametros" />
    <asp:ImageButton ID="imgCriterios" runat="server" AlternateText="Criterios" />
    <asp:LinkButton ID="lnkUrlCriteriosEvaluacion" runat="server" Text="Url Criterios Evaluacion" />
    <asp:Label ID="lblCriterios" runat="server" Text="Criterios" />
    <asp:ImageButton ID="imgCheck" runat="server" AlternateText="Check" />
    <asp:LinkButton ID="lnkUrlCheclist" runat="server" Text="Url Checlist" />
    <asp:Label ID="lblCheck" runat="server" Text="Check" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
