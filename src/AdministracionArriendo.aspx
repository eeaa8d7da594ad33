<%@ Page Title="Arriendo de Horas" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.AdministracionArriendo" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:UpdatePanel ID="UpdatePanel2" runat="server">
        <ContentTemplate>
    <asp:Image ID="Image41" runat="server" AlternateText="Arriendo" />
    <asp:Label ID="Label3" runat="server" Text="Administración de Arriendo"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label4" runat="server" Text="Profesional"></asp:Label></td><td><asp:DropDownList ID="ComboProfesionales" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Día"></asp:Label></td><td><asp:DropDownList ID="ComboDia" runat="server">
            <asp:ListItem>Seleccione</asp:ListItem>
            <asp:ListItem>Lunes</asp:ListItem>
            <asp:ListItem>Martes</asp:ListItem>
            <asp:ListItem>Miércoles</asp:ListItem>
            <asp:ListItem>Jueves</asp:ListItem>
            <asp:ListItem>Viernes</asp:ListItem>
            <asp:ListItem>Sábado</asp:ListItem>
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Mes"></asp:Label></td><td><asp:DropDownList ID="ComboMes" runat="server">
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
        </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Cantidad de Horas"></asp:Label></td><td><asp:TextBox ID="TxtCant" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Modalidad"></asp:Label></td><td><asp:DropDownList ID="ComboModalidad" runat="server">
            <asp:ListItem>Seleccione</asp:ListItem>
            <asp:ListItem>Mensual</asp:ListItem>
            <asp:ListItem>Por Hora</asp:ListItem>
        </asp:DropDownList></td></tr>
    </table>
    <asp:Button ID="BtnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="BtnEditar" runat="server" Text="Editar" />
    <asp:Button ID="BtnModificar" runat="server" Text="Modificar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="GridHoras" runat="server" AutoGenerateSelectButton="True"></asp:GridView>
    </asp:Panel>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
