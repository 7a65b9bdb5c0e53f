<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ImportarRERO.aspx.vb" Inherits="ZalsaNex.ImportarRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cImportarRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" />
    <asp:Label ID="lblAtencion" runat="server" Text="Atención: el archivo debe traer los campos de la tabla en el orden de la lista." /><br />
    <asp:Label ID="lblTituloExcel" runat="server" Text="Archivo de Excel" /><br />
    <asp:Label ID="lblMensajeAtencionExcel" runat="server" Text="Escriba el nombre de la hoja que contiene los datos." /><br />
    <asp:Label ID="lblNombreTabla" runat="server" Text="Tabla" /><br />
    <asp:DropDownList ID="drpTabla" runat="server" AutoPostBack="true" />
    <asp:GridView ID="gvCamposTabla" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="NombreAlias" HeaderText="Campo" />
            <asp:BoundField DataField="TipoDatoString" HeaderText="Tipo de dato" />
            <asp:BoundField DataField="Formato" HeaderText="Formato" />
            <asp:BoundField DataField="Obligatorio" HeaderText="Obligatorio" />
        </Columns>
    </asp:GridView>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /><br />
    <asp:Label ID="lblArchivoImportar" runat="server" Text="Archivo a importar" /><br />
    <asp:FileUpload ID="fuArchivo" runat="server" /><br />
    <asp:Label ID="lblNombreHoja" runat="server" Text="Nombre de la hoja" /><br />
    <asp:TextBox ID="txtNombreHoja" runat="server" /><br />
    <asp:Button ID="btnCargar" runat="server" Text="Cargar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
    <asp:Label ID="lblVolver" runat="server" Text="" Style="display:none" />
</asp:Content>
