<%@ Page Title="Reporte de Arriendo" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ReporteArriendoHoras" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image41" runat="server" AlternateText="Reporte" />
    <asp:Label ID="Label3" runat="server" Text="Reporte de Arriendo de Horas"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Profesional"></asp:Label>
    <asp:DropDownList ID="ComboProfesionales" runat="server"></asp:DropDownList>
    <asp:Label ID="Label5" runat="server" Text="Mes"></asp:Label>
    <asp:DropDownList ID="ComboMes" runat="server" AutoPostBack="True">
            <asp:ListItem>Seleccione</asp:ListItem>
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
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:GridView ID="GridHoras" runat="server" AutoGenerateSelectButton="True" ShowFooter="True"></asp:GridView>
</asp:Content>
