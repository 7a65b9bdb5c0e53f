<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="FichaTecnicaEGRC.aspx.vb" Inherits="ZalsaNex.FichaTecnicaEGRC" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cFichaTecnicaEGRC" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdDocumentacion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Ficha técnica de la aplicación" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblFichaTecnica" runat="server" Text="Ficha técnica de la aplicación" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblDocumentacion" runat="server" Text="Documentación" />
    <table>
        <tr>
            <td><asp:Label ID="lblDestinoInformacion" runat="server" Text="Destino de la información" /></td>
            <td>
                <asp:TextBox ID="txtDestinoInformacion" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvDestinoInformacion" runat="server" ControlToValidate="txtDestinoInformacion" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblFuenteInformacion" runat="server" Text="Fuente de la información" /></td>
            <td>
                <asp:TextBox ID="txtFuenteInformacion" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvFuenteInformacion" runat="server" ControlToValidate="txtFuenteInformacion" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblManuales" runat="server" Text="Manuales" /></td>
            <td>
                <asp:TextBox ID="txtManuales" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvManuales" runat="server" ControlToValidate="txtManuales" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:LinkButton ID="lnkAnterior" runat="server" Text="Anterior" CausesValidation="false" />
    <asp:Label ID="lblAnterior" runat="server" Text="(requerimientos)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
