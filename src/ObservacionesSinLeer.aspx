<%@ Page Title="Observaciones Sin Leer" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ObservacionesSinLeer" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Label ID="Label3" runat="server" Text="Observaciones Sin Leer"></asp:Label>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:GridView ID="GridObservaciones" runat="server"></asp:GridView>
</asp:Content>
