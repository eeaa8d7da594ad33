<%@ Page Title="Ver Usuario" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.VerUsuario" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Usuarios" />
    <asp:Label ID="Label3" runat="server" Text="Ver Usuario"></asp:Label>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:DropDownList ID="ComboBuscar" runat="server">
        <asp:ListItem>rut</asp:ListItem>
        <asp:ListItem>nombre</asp:ListItem>
        <asp:ListItem>email</asp:ListItem>
        <asp:ListItem>nom_usuario</asp:ListItem>
        <asp:ListItem>grupo</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtBuscar" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImageButton18" runat="server" AlternateText="Buscar" />
    <table>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Nombre Real"></asp:Label></td><td><asp:TextBox ID="TxtNomReal" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td>Grupo</td><td><asp:DropDownList ID="ComboGrupo" runat="server" Enabled="False">
            <asp:ListItem>Admin</asp:ListItem>
            <asp:ListItem>Profesional</asp:ListItem>
            <asp:ListItem>Secretaria</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Nombre de Usuario"></asp:Label></td><td><asp:TextBox ID="TxtUsuario" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
    </table>
    <asp:Button ID="BtnEditar" runat="server" Text="Editar" />
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:ImageButton ID="ImgBtnEliminar" runat="server" AlternateText="Eliminar" />
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="DataUsuarios" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
</asp:Content>
