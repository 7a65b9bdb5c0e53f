<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CargarDatos.aspx.vb" Inherits="ZalsaNex.CargarDatos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCargarDatos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblAtencion" runat="server" Text="Atención: el archivo debe traer los campos de la tabla en el orden de la lista." /></div>
    <div><asp:Label ID="lblTituloExcel" runat="server" Text="Nombre de la hoja de Excel" Visible="false" /></div>
    <div><asp:Label ID="lblMensajeAtencionExcel" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblTituloXML" runat="server" Text="Archivo XML" /></div>
    <div><asp:Label ID="lblMensajeAtencionXML" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNombreTabla" runat="server" Text="Tabla" /></div>
    <div><asp:DropDownList ID="drpTabla" runat="server" AutoPostBack="true" /></div>
    <div><asp:GridView ID="gvCamposTabla" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="NombreAlias" HeaderText="Campo" />
            <asp:BoundField DataField="TipoDatoString" HeaderText="Tipo de dato" />
            <asp:BoundField DataField="Formato" HeaderText="Formato" />
            <asp:BoundField DataField="Obligatorio" HeaderText="Obligatorio" />
        </Columns>
    </asp:GridView></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblTipoArchivo" runat="server" Text="Tipo de archivo" /></div>
    <div><asp:RadioButton ID="rdoExcel" runat="server" GroupName="grupo" AutoPostBack="true" Text="Excel" /></div>
    <div><asp:RadioButton ID="rdoXML" runat="server" GroupName="grupo" AutoPostBack="true" Text="XML" Checked="true" /></div>
    <div><asp:Label ID="lblArchivoImportar" runat="server" Text="Archivo a importar" /></div>
    <div><asp:FileUpload ID="fuArchivo" runat="server" /></div>
    <div><asp:Label ID="lblNombreHoja" runat="server" Text="" Visible="false" /></div>
    <div><asp:TextBox ID="txtNombreHoja" runat="server" Visible="false" /></div>
    <div><asp:Button ID="btnCargar" runat="server" Text="Cargar" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
    <div><asp:Label ID="lblVolver" runat="server" Text="" Style="display:none" /></div>
</asp:Content>
