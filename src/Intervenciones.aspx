<%@ Page Title="Intervenciones" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.Intervenciones" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Intervenciones" />
    <asp:Label ID="Label3" runat="server" Text="Intervenciones"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Fecha"></asp:Label>
    <asp:Label ID="LblFecha" runat="server"></asp:Label>
    <asp:DropDownList ID="ComboPaciente" runat="server"></asp:DropDownList>
    <asp:LinkButton ID="LinkButton1" runat="server">Ver Horas del Día</asp:LinkButton>
    <asp:Label ID="LblRut" runat="server"></asp:Label>
    <asp:Label ID="LblProfesional" runat="server"></asp:Label>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:GridView ID="GridHoras" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
</asp:Content>
