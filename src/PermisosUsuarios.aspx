<%@ Page Title="Permisos de Usuarios" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.PermisosUsuarios" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Permisos" />
    <asp:Label ID="Label3" runat="server" Text="Permisos de Usuarios"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Usuario"></asp:Label>
    <asp:DropDownList ID="ComboUsuario" runat="server"></asp:DropDownList>
    <asp:Label ID="Label5" runat="server" Text="Horas"></asp:Label>
    <asp:DropDownList ID="ComboHoras" runat="server"></asp:DropDownList>
    <asp:Label ID="Label6" runat="server" Text="Pacientes"></asp:Label>
    <asp:GridView ID="GridPersona" runat="server"></asp:GridView>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:ImageButton ID="ImgBtnVolver" runat="server" AlternateText="Volver" />
    <asp:LinkButton ID="LinkButton3" runat="server" PostBackUrl="~/PermisosGrupo.aspx">Permisos de Grupo</asp:LinkButton>
    <asp:LinkButton ID="LinkButton4" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
</asp:Content>
