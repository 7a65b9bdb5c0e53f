<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarFrecuenciaAmenaza.aspx.vb" Inherits="ZalsaNex.EditarFrecuenciaAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarFrecuenciaAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdFrecuencia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdProbabilidad" runat="server" Style="display:none" />
    <asp:Label ID="lblIdDescripcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMetodo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Frecuencia de ocurrencia de amenazas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarFrecuenciaOcurrecncia" runat="server" Text="Frecuencia de ocurrencia" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExitoFrecuencia" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblMetodo" runat="server" Text="Método de evaluación" /></td>
            <td><asp:Label ID="lblMetodoE" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblProb" runat="server" Text="Probabilidad" /></td>
            <td><asp:Label ID="lblProbabilidad" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblNumeroVeces" runat="server" Text="Número de veces al año" /></td>
            <td><asp:TextBox ID="txtNumeroVeces" runat="server" MaxLength="10" />
                <asp:RequiredFieldValidator ID="rfvNumeroVeces" runat="server" ControlToValidate="txtNumeroVeces" Display="Dynamic" Text="El número de veces al año es obligatorio." />
                <asp:CompareValidator ID="cvNumeroVeces" runat="server" ControlToValidate="txtNumeroVeces" Operator="DataTypeCheck" Type="Double" Display="Dynamic" Text="El número de veces al año debe ser un número." />
                <asp:Label ID="lblValidacionVecesAno" runat="server" Text="(obligatorio)" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcion" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcion" runat="server" MaxLength="200" />
                <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" Display="Dynamic" Text="La descripción es obligatoria." />
                <asp:Label ID="lblValidacionNombre" runat="server" Text="(obligatorio)" /></td></tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
