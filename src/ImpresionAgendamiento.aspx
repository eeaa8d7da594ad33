<%@ Page Title="Impresión Agendamiento" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ImpresionAgendamiento" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Impresión" />
    <asp:Label ID="Label3" runat="server" Text="Comprobante de Hora"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label4" runat="server" Text="Paciente"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Día"></asp:Label></td><td><asp:TextBox ID="TxtDia" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Hora"></asp:Label></td><td><asp:TextBox ID="TxtHora" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Profesional"></asp:Label></td><td><asp:TextBox ID="TxtProfesional" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Especialidad"></asp:Label></td><td><asp:TextBox ID="TxtEspecialidad" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Valor"></asp:Label></td><td><asp:TextBox ID="TxtValor" runat="server"></asp:TextBox></td></tr>
    </table>
    <asp:ImageButton ID="ImgBtnImprimir" runat="server" AlternateText="Imprimir" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
</asp:Content>
