<%@ Page Title="Ver Profesional" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.VerProfesional" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Profesional" />
    <asp:Label ID="Label3" runat="server" Text="Ver Profesional"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Buscar por"></asp:Label>
    <asp:DropDownList ID="ComboCriterio" runat="server">
        <asp:ListItem>rut</asp:ListItem>
        <asp:ListItem>nombre</asp:ListItem>
        <asp:ListItem>apellido</asp:ListItem>
        <asp:ListItem>ciudad</asp:ListItem>
        <asp:ListItem>comuna</asp:ListItem>
        <asp:ListItem>consulta</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtBuscar" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImageButton4" runat="server" AlternateText="Buscar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Apellido"></asp:Label></td><td><asp:TextBox ID="TxtApellido" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Ciudad"></asp:Label></td><td><asp:TextBox ID="TxtCiudad" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Comuna"></asp:Label></td><td><asp:TextBox ID="TxtComuna" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
    </table>
    <asp:Button ID="Button1" runat="server" Text="Editar" />
    <asp:ImageButton ID="ImageButton6" runat="server" AlternateText="Guardar" />
    <asp:Label ID="Label11" runat="server" Text="Guardar"></asp:Label>
    <asp:ImageButton ID="ImageButton5" runat="server" AlternateText="Eliminar" />
    <asp:Label ID="Label10" runat="server" Text="Eliminar"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="DataProfesional" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
</asp:Content>
