<%@ Page Title="Actividades Pendientes" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ActividadesPendientes" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Label ID="Label3" runat="server" Text="Actividades Pendientes"></asp:Label>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:GridView ID="GridActividades" runat="server"></asp:GridView>
</asp:Content>
