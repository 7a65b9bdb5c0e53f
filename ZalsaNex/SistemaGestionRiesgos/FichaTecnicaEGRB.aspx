<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="FichaTecnicaEGRB.aspx.vb" Inherits="ZalsaNex.FichaTecnicaEGRB" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cFichaTecnicaEGRB" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRequerimiento" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Ficha técnica de la aplicación" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblFichaTecnica" runat="server" Text="Ficha técnica de la aplicación" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblRequerimientoS" runat="server" Text="Requerimientos de software" />
    <table>
        <tr>
            <td><asp:Label ID="lblSO" runat="server" Text="Sistema operativo" /></td>
            <td>
                <asp:TextBox ID="txtSO" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvSistemaOperativo" runat="server" ControlToValidate="txtSO" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblBD" runat="server" Text="Base de datos" /></td>
            <td>
                <asp:TextBox ID="txtBD" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvBaseDatos" runat="server" ControlToValidate="txtBD" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblSoftwareC" runat="server" Text="Software cliente" /></td>
            <td>
                <asp:TextBox ID="txtSoftwareC" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvSoftwareCliente" runat="server" ControlToValidate="txtSoftwareC" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblSoftwareR" runat="server" Text="Software de red" /></td>
            <td>
                <asp:TextBox ID="txtSoftwareR" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvSoftwareRed" runat="server" ControlToValidate="txtSoftwareR" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:Label ID="lblRequerimientoH" runat="server" Text="Requerimientos de hardware" />
    <table>
        <tr>
            <td><asp:Label ID="lblProcesador" runat="server" Text="Procesador" /></td>
            <td>
                <asp:TextBox ID="txtProcesador" runat="server" MaxLength="200" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblMemoria" runat="server" Text="Memoria" /></td>
            <td>
                <asp:TextBox ID="txtMemoria" runat="server" MaxLength="200" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblDisco" runat="server" Text="Disco duro" /></td>
            <td>
                <asp:TextBox ID="txtDico" runat="server" MaxLength="200" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblObservaciones" runat="server" Text="Observaciones" /></td>
            <td>
                <asp:TextBox ID="txtObservaciones" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvObservaciones" runat="server" ControlToValidate="txtObservaciones" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:LinkButton ID="lnkAnterior" runat="server" Text="Anterior" CausesValidation="false" />
    <asp:Label ID="lblAnterior" runat="server" Text="(datos del proyecto)" />
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente" CausesValidation="false" />
    <asp:Label ID="lblSiguiente" runat="server" Text="(documentación)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
