<%@ Page Title="Respaldar Datos" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.RespaldarBaseDatos" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Respaldar" />
    <asp:Label ID="Label3" runat="server" Text="Respaldar Base de Datos"></asp:Label>
    <asp:FileUpload ID="FileUpload1" runat="server" />
    <asp:Label ID="Label4" runat="server" Text="Base de Datos"></asp:Label>
    <asp:DropDownList ID="DropDownList7" runat="server"></asp:DropDownList>
    <asp:Button ID="BtnConectar" runat="server" Text="Conectar" />
    <asp:Label ID="Label5" runat="server" Text="Respaldo"></asp:Label>
    <asp:TextBox ID="TextBox1" runat="server"></asp:TextBox>
    <asp:Button ID="BtnGuardar" runat="server" Text="Guardar" />
    <asp:Label ID="Label6" runat="server" Text="Restaurar"></asp:Label>
    <asp:TextBox ID="TextBox2" runat="server"></asp:TextBox>
    <asp:Button ID="Button3" runat="server" Text="Restaurar" />
    <asp:Label ID="Label7" runat="server" Text="Archivo"></asp:Label>
    <asp:TextBox ID="TextBox3" runat="server"></asp:TextBox>
    <asp:Button ID="Button5" runat="server" Text="Examinar" />
    <asp:ImageButton ID="ImageButton4" runat="server" AlternateText="Respaldar" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
</asp:Content>
