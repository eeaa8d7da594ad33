<%@ Page Title="Reservar Horas" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ReservarAnularHoras" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Reservar Horas" />
    <asp:Label ID="Label3" runat="server" Text="Reservar Horas"></asp:Label>
    <asp:Button ID="BtnNuevo" runat="server" Text="Nuevo" />
    <asp:TextBox ID="TxtId" runat="server"></asp:TextBox>
    <asp:Label ID="Label4" runat="server" Text="Profesional"></asp:Label>
    <asp:DropDownList ID="ComboProfesional" runat="server"></asp:DropDownList>
    <asp:ImageButton ID="ImgBtnBuscar" runat="server" AlternateText="Ver Horas" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <table>
        <tr><td><asp:Calendar ID="Calendar1" runat="server"></asp:Calendar></td>
        <td>
            <asp:Button ID="Btn830" runat="server" />
            <asp:Button ID="Btn9" runat="server" />
            <asp:Button ID="Btn930" runat="server" />
            <asp:Button ID="Btn10" runat="server" />
            <asp:Button ID="Btn1030" runat="server" />
            <asp:Button ID="Btn11" runat="server" />
            <asp:Button ID="Btn1130" runat="server" />
            <asp:Button ID="Btn12" runat="server" />
            <asp:Button ID="Btn1230" runat="server" />
            <asp:Button ID="Btn13" runat="server" />
            <asp:Button ID="Btn1330" runat="server" />
            <asp:Button ID="Btn14" runat="server" />
            <asp:Button ID="Btn1430" runat="server" />
            <asp:Button ID="Btn15" runat="server" />
            <asp:Button ID="Btn1530" runat="server" />
            <asp:Button ID="Btn16" runat="server" />
            <asp:Button ID="Btn1630" runat="server" />
            <asp:Button ID="Btn17" runat="server" />
            <asp:Button ID="Btn1730" runat="server" />
            <asp:Button ID="Btn18" runat="server" />
            <asp:Button ID="Btn1830" runat="server" />
            <asp:Button ID="Btn19" runat="server" />
            <asp:Button ID="Btn1930" runat="server" />
            <asp:Button ID="Btn20" runat="server" />
            <asp:Button ID="Btn2030" runat="server" />
        </td></tr>
    </table>
    <asp:DropDownList ID="ComboPaciente" runat="server">
        <asp:ListItem>Rut</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtPaciente" runat="server"></asp:TextBox>
    <asp:ImageButton ID="BtnPaciente" runat="server" AlternateText="Buscar Paciente" />
    <table>
        <tr><td><asp:Label ID="Label17" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server"></asp:TextBox></td>
            <td><asp:Label ID="Label14" runat="server" Text="Día"></asp:Label></td><td><asp:TextBox ID="TxtDia" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNombre" runat="server"></asp:TextBox></td>
            <td><asp:Label ID="Label15" runat="server" Text="Hora"></asp:Label></td><td><asp:TextBox ID="TxtHora" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label12" runat="server" Text="Apellido"></asp:Label></td><td><asp:TextBox ID="TxtApellido" runat="server"></asp:TextBox></td>
            <td><asp:Label ID="Label16" runat="server" Text="Valor"></asp:Label></td><td><asp:TextBox ID="TxtValor" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label13" runat="server" Text="Teléfono"></asp:Label></td><td><asp:TextBox ID="TxtTelef" runat="server"></asp:TextBox></td>
            <td><asp:Label ID="Label18" runat="server" Text="Previsión"></asp:Label></td><td><asp:TextBox ID="TxtPrevision" runat="server"></asp:TextBox></td></tr>
    </table>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
</asp:Content>
