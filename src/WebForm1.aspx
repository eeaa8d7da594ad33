<%@ Page Title="Ver Paciente" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.WebForm1" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Paciente" />
    <asp:Label ID="Label23" runat="server" Text="Ver Paciente"></asp:Label>
    <asp:Label ID="Label32" runat="server" Text="Buscar por"></asp:Label>
    <asp:DropDownList ID="ComboCriterio" runat="server">
        <asp:ListItem>rut</asp:ListItem>
        <asp:ListItem>nombre</asp:ListItem>
        <asp:ListItem>apellido</asp:ListItem>
        <asp:ListItem>ciudad</asp:ListItem>
        <asp:ListItem>comuna</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtBuscar" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImgBtnBuscar" runat="server" AlternateText="Buscar" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
    <asp:Label ID="lblMsg" runat="server"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label25" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label27" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label28" runat="server" Text="Apellido"></asp:Label></td><td><asp:TextBox ID="TxtApellido" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label29" runat="server" Text="Ciudad"></asp:Label></td><td><asp:TextBox ID="TxtCiudad" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label26" runat="server" Text="Comuna"></asp:Label></td><td><asp:TextBox ID="TxtComuna" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
    </table>
    <asp:Button ID="Button1" runat="server" Text="Editar" />
    <asp:ImageButton ID="ImageButton5" runat="server" AlternateText="Guardar" />
    <asp:Label ID="Label34" runat="server" Text="Guardar"></asp:Label>
    <asp:ImageButton ID="ImageButton4" runat="server" AlternateText="Eliminar" />
    <asp:Label ID="Label33" runat="server" Text="Eliminar"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="DataPaciente" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
</asp:Content>
