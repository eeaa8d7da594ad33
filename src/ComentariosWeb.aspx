<%@ Page Title="Comentarios Web" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" ValidateRequest="false" Inherits="Alrovik.ComentariosWeb" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Comentarios" />
    <asp:Label ID="Label3" runat="server" Text="Comentarios Web"></asp:Label>
    <table>
        <tr><td>Fecha</td><td><asp:Label ID="LblFecha" runat="server"></asp:Label></td></tr>
        <tr><td>Nombre</td><td><asp:Label ID="LblNombre" runat="server"></asp:Label></td></tr>
        <tr><td>Email</td><td><asp:Label ID="LblEmail" runat="server"></asp:Label></td></tr>
    </table>
    <asp:TextBox ID="TxtComentarios" runat="server" TextMode="MultiLine" ReadOnly="True"></asp:TextBox>
    <asp:Button ID="BtnMostrar" runat="server" Text="Mostrar" />
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="GridComentarios" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
</asp:Content>
