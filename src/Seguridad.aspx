<%@ Page Title="Actualizar Datos" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.Seguridad" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Actualizar Datos" />
    <asp:Label ID="Label3" runat="server" Text="Actualizar Datos"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Nombre Real"></asp:Label>
    <asp:TextBox ID="TxtNomReal" runat="server"></asp:TextBox>
    <asp:Label ID="Label6" runat="server" Text="Grupo"></asp:Label>
    <asp:DropDownList ID="ComboGrupo" runat="server"></asp:DropDownList>
    <asp:Label ID="Label5" runat="server" Text="Nombre de Usuario"></asp:Label>
    <asp:TextBox ID="TxtNomUsuario" runat="server"></asp:TextBox>
    <asp:Button ID="BtnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="BtnLimpiar" runat="server" Text="Limpiar" />
    <asp:Label ID="Label7" runat="server" Text="Registros"></asp:Label>
    <asp:GridView ID="GridUsuario" runat="server"></asp:GridView>
</asp:Content>
