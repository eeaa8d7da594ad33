<%@ Page Title="Administración Horarios" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.AdministracionHoras" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Label ID="Label3" runat="server" Text="Administración Horarios"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Profesional"></asp:Label>
    <asp:DropDownList ID="ComboProfesional" runat="server"></asp:DropDownList>
    <asp:Calendar ID="Calendar1" runat="server"></asp:Calendar>
    <asp:TextBox ID="TxtDia" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
</asp:Content>
