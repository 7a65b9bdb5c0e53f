<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MantenimientoBCP.aspx.vb" Inherits="ZalsaNex.MantenimientoBCP" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMantenimientoBCP" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:ImageButton ID="imgArea" runat="server" AlternateText="Area" />
    <asp:LinkButton ID="lnkUrlArea" runat="server" Text="Url Area" />
    <asp:Label ID="lblArea" runat="server" Text="Area" />
    <asp:ImageButton ID="imgTipoArea" runat="server" AlternateText="Tipo Area" />
    <asp:LinkButton ID="lnkTipoArea" runat="server" Text="Tipo Area" />
    <asp:Label ID="lblTipoArea" runat="server" Text="Tipo Area" />
    <asp:ImageButton ID="imgActividades" runat="server" AlternateText="Actividades" />
    <asp:LinkButton ID="lnkActividades" runat="server" Text="Actividades" />
    <asp:Label ID="lblActividades" runat="server" Text="Actividades" />
    <asp:ImageButton ID="imgCategoria" runat="server" AlternateText="Categoria" />
    <asp:LinkButton ID="lnkCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:ImageButton ID="imgRequerimientos" runat="server" AlternateText="Requerimientos" />
    <asp:LinkButton ID="lnkRequerimientos" runat="server" Text="Requerimientos" />
    <asp:Label ID="lblRequerimientos" runat="server" Text="Requerimientos" />
    <asp:ImageButton ID="imgParametros" runat="server" AlternateText="Parametros" />
    <asp:LinkButton ID="lnkParametros" runat="server" Text="Parametros" />
    <asp:Label ID="lblParametros" runat="server" Text="Parametros" />
    <asp:ImageButton ID="imgPistasAuditoria" runat="server" AlternateText="Pistas Auditoria" />
    <asp:LinkButton ID="lnkUrlPistasAuditoria" runat="server" Text="Url Pistas Auditoria" />
    <asp:Label ID="lblPistasAuditoria" runat="server" Text="Pistas Auditoria" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
