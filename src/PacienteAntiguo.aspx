<%@ Page Title="Pacientes Antiguos" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.PacienteAntiguo" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Pacientes Antiguos" />
    <asp:Label ID="Label6" runat="server" Text="Buscar por"></asp:Label>
    <asp:DropDownList ID="ComboBuscar" runat="server">
        <asp:ListItem>nombre</asp:ListItem>
        <asp:ListItem>rut</asp:ListItem>
        <asp:ListItem>apellido</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtNom" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImageButton4" runat="server" AlternateText="Buscar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:ImageButton ID="BtnEliminar" runat="server" AlternateText="Eliminar" />
    <asp:Label ID="Label5" runat="server" Text="Eliminar"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="DataPaciente" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
</asp:Content>
