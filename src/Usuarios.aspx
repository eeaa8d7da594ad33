<%@ Page Title="Nuevo Usuario" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.Usuarios" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Usuario" />
    <asp:Label ID="Label3" runat="server" Text="Nuevo Usuario"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label4" runat="server" Text="Nombre Real"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Grupo"></asp:Label></td><td><asp:DropDownList ID="ComboGrupo" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Email"></asp:Label></td><td><asp:TextBox ID="TxtEmail" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Nombre de Usuario"></asp:Label></td><td><asp:TextBox ID="TxtUsuario" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Contraseña"></asp:Label></td><td><asp:TextBox ID="TxtClave" runat="server" TextMode="Password"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Repita Contraseña"></asp:Label></td><td><asp:TextBox ID="TxtRepClave" runat="server" TextMode="Password"></asp:TextBox>
            <asp:CompareValidator ID="CompareValidator1" runat="server" ControlToValidate="TxtRepClave" ControlToCompare="TxtClave" ErrorMessage="Las contraseñas no coinciden"></asp:CompareValidator></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Asociar Profesional"></asp:Label></td><td><asp:DropDownList ID="ComboProfesional" runat="server"></asp:DropDownList></td></tr>
    </table>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx" CausesValidation="False">Volver</asp:LinkButton>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:GridView ID="DataUsuario" runat="server"></asp:GridView>
</asp:Content>
