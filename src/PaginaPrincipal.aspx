<%@ Page Title="Inicio" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.PaginaPrincipal" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <h2>Bienvenido</h2>
    <asp:Label ID="Label4" runat="server" Text="Usuario"></asp:Label>
    <asp:TextBox ID="TxtUsuario" runat="server"></asp:TextBox>
    <asp:Label ID="Label5" runat="server" Text="Contraseña"></asp:Label>
    <asp:TextBox ID="TxtClave" runat="server" TextMode="Password"></asp:TextBox>
    <asp:Button ID="BtnIngresar" runat="server" Text="Ingresar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
</asp:Content>
