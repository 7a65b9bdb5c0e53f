<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DocumentarOcurrenciaEscenarioArea.aspx.vb" Inherits="ZalsaNex.DocumentarOcurrenciaEscenarioArea" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDocumentarOcurrenciaEscenarioArea" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenarioArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdArea" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblDocumentarOcurrenciaEscenarioArea" runat="server" Text="Documentar la ocurrencia del escenario en el área" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblNombreEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="" /></div>
    <div><asp:Label ID="lblDescripcionArea" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPreguntaOcurencia" runat="server" Text="" /></div>
    <div><asp:TextBox ID="txtOcurrencia" runat="server" MaxLength="500" TextMode="MultiLine" Rows="6" Columns="60" /></div>
    <div><asp:CustomValidator ID="cvOcurrencia" runat="server" ControlToValidate="txtOcurrencia" Display="Dynamic" /></div>
    <div><asp:Button ID="btnAgregar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
