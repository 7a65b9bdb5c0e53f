<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarFuncionario.aspx.vb" Inherits="ZalsaNex.ListarFuncionario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarFuncionario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblConfiguracionFuncionarios" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblListadoFuncionarios" runat="server" Text="Funcionarios" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNoFuncionario" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaFuncionario" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idFuncionario">
        <Columns>
            <asp:BoundField DataField="idFuncionario" HeaderText="Identificador" />
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="nombreFuncionario" HeaderText="Funcionario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idFuncionario") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idFuncionario") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Identificador" /><asp:ListItem Value="nombre" Text="Nombre" /></asp:RadioButtonList></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:TextBox ID="txtCriterio" runat="server" /></div>
    <div><asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" /></div>
    <div><asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAgregarFuncionario" runat="server" Text="Agregar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
