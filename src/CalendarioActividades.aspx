<%@ Page Title="Calendario Actividades" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.CalendarioActividades" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image41" runat="server" AlternateText="Calendario" />
    <asp:Label ID="Label3" runat="server" Text="Calendario de Actividades"></asp:Label>
    <asp:DropDownList ID="ComboMes" runat="server">
        <asp:ListItem Value=""></asp:ListItem>
        <asp:ListItem>Enero</asp:ListItem>
        <asp:ListItem>Febrero</asp:ListItem>
        <asp:ListItem>Marzo</asp:ListItem>
        <asp:ListItem>Abril</asp:ListItem>
        <asp:ListItem>Mayo</asp:ListItem>
        <asp:ListItem>Junio</asp:ListItem>
        <asp:ListItem>Julio</asp:ListItem>
        <asp:ListItem>Agosto</asp:ListItem>
        <asp:ListItem>Septiembre</asp:ListItem>
        <asp:ListItem>Octubre</asp:ListItem>
        <asp:ListItem>Noviembre</asp:ListItem>
        <asp:ListItem>Diciembre</asp:ListItem>
    </asp:DropDownList>
    <asp:DropDownList ID="ComboAño" runat="server">
        <asp:ListItem Value=""></asp:ListItem>
        <asp:ListItem>2025</asp:ListItem>
        <asp:ListItem>2026</asp:ListItem>
        <asp:ListItem>2027</asp:ListItem>
    </asp:DropDownList>
    <asp:ImageButton ID="ImgBtnBuscar" runat="server" AlternateText="Ver Actividades" />
    <asp:LinkButton ID="LinkButton2" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Mes"></asp:Label></td><td><asp:DropDownList ID="TxtMes" runat="server">
        <asp:ListItem Value=""></asp:ListItem>
        <asp:ListItem>Enero</asp:ListItem>
        <asp:ListItem>Febrero</asp:ListItem>
        <asp:ListItem>Marzo</asp:ListItem>
        <asp:ListItem>Abril</asp:ListItem>
        <asp:ListItem>Mayo</asp:ListItem>
        <asp:ListItem>Junio</asp:ListItem>
        <asp:ListItem>Julio</asp:ListItem>
        <asp:ListItem>Agosto</asp:ListItem>
        <asp:ListItem>Septiembre</asp:ListItem>
        <asp:ListItem>Octubre</asp:ListItem>
        <asp:ListItem>Noviembre</asp:ListItem>
        <asp:ListItem>Diciembre</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Año"></asp:Label></td><td><asp:DropDownList ID="TxtAño" runat="server">
        <asp:ListItem Value=""></asp:ListItem>
        <asp:ListItem>2025</asp:ListItem>
        <asp:ListItem>2026</asp:ListItem>
        <asp:ListItem>2027</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Detalle"></asp:Label></td><td><asp:TextBox ID="TxtDetalle" runat="server" TextMode="MultiLine"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Título Archivo 1"></asp:Label></td><td><asp:TextBox ID="TxtTitulo1" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Archivo 1"></asp:Label></td><td><asp:FileUpload ID="FileUpload1" runat="server" /><asp:Button ID="BtnSubir" runat="server" Text="Subir" /></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Título Archivo 2"></asp:Label></td><td><asp:TextBox ID="TxtTitulo2" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Archivo 2"></asp:Label></td><td><asp:FileUpload ID="FileUpload2" runat="server" /><asp:Button ID="BtnSubir2" runat="server" Text="Subir" /></td></tr>
    </table>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
</asp:Content>
