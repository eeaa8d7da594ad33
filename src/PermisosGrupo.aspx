<%@ Page Title="Permisos de Grupo" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.PermisosGrupo" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Permisos" />
    <asp:Label ID="Label3" runat="server" Text="Permisos de Grupo"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Grupo"></asp:Label>
    <asp:DropDownList ID="TxtGrupo" runat="server"></asp:DropDownList>
    <asp:Button ID="BtnEditar" runat="server" Text="Editar" />
    <table>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Horas"></asp:Label></td><td><asp:DropDownList ID="ComboHora" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Observaciones"></asp:Label></td><td><asp:DropDownList ID="ComboObs" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Profesionales"></asp:Label></td><td><asp:DropDownList ID="ComboProfesional" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Inicio"></asp:Label></td><td><asp:DropDownList ID="ComboInicio" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label12" runat="server" Text="Pacientes"></asp:Label></td><td><asp:DropDownList ID="ComboPacientes" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Seguridad"></asp:Label></td><td><asp:DropDownList ID="ComboSeguridad" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label13" runat="server" Text="Web"></asp:Label></td><td><asp:DropDownList ID="ComboWeb" runat="server">
            <asp:ListItem>Sí</asp:ListItem>
            <asp:ListItem>No</asp:ListItem>
        </asp:DropDownList></td></tr>
    </table>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:Button ID="BtnMostrar" runat="server" Text="Mostrar" />
    <asp:GridView ID="GridPermiso" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:ImageButton ID="ImgBtnVolver" runat="server" AlternateText="Volver" />
</asp:Content>
