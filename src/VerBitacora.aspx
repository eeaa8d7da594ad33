<%@ Page Title="Ver Bitácora" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.VerBitacora" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image41" runat="server" AlternateText="Bitácora" />
    <asp:Label ID="Label3" runat="server" Text="Ver Bitácora"></asp:Label>
    <asp:Label ID="Label8" runat="server" Text="Buscar por"></asp:Label>
    <asp:DropDownList ID="ComboUsuario" runat="server">
        <asp:ListItem>accion</asp:ListItem>
        <asp:ListItem>usuario</asp:ListItem>
        <asp:ListItem>dia</asp:ListItem>
        <asp:ListItem>hora</asp:ListItem>
    </asp:DropDownList>
    <asp:Label ID="Label12" runat="server" Text="Fecha"></asp:Label>
    <asp:Calendar ID="Calendar2" runat="server"></asp:Calendar>
    <asp:TextBox ID="TxtFecha" runat="server"></asp:TextBox>
    <asp:Label ID="Label9" runat="server" Text="Texto"></asp:Label>
    <asp:TextBox ID="TxtAccion" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImgBtnBuscar" runat="server" AlternateText="Buscar" />
    <asp:ImageButton ID="ImgBtnLimpiar" runat="server" AlternateText="Limpiar" />
    <asp:Label ID="Label11" runat="server" Text="Registros"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:Label ID="LblMsg" runat="server"></asp:Label>
        <asp:GridView ID="DataUsuario" runat="server"></asp:GridView>
    </asp:Panel>
</asp:Content>
