<%@ Page Title="Ficha Paciente" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.FichaPaciente" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image35" runat="server" AlternateText="Ficha" />
    <asp:Label ID="Label3" runat="server" Text="Ficha de"></asp:Label>
    <asp:Label ID="LblRutPaciente" runat="server"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label4" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server" ReadOnly="True"></asp:TextBox></td>
            <td><asp:Label ID="Label8" runat="server" Text="Nacimiento"></asp:Label></td><td><asp:TextBox ID="TxtNacimiento" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server" ReadOnly="True"></asp:TextBox></td>
            <td><asp:Label ID="Label9" runat="server" Text="Apellidos"></asp:Label></td><td><asp:TextBox ID="TxtApellidos" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Móvil"></asp:Label></td><td><asp:TextBox ID="TxtMovil" runat="server" ReadOnly="True"></asp:TextBox></td>
            <td><asp:Label ID="Label10" runat="server" Text="Dirección"></asp:Label></td><td><asp:TextBox ID="TxtDireccion" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Previsión"></asp:Label></td><td><asp:TextBox ID="TxtPrevision" runat="server" ReadOnly="True"></asp:TextBox></td>
            <td><asp:Label ID="Label11" runat="server" Text="Edad"></asp:Label></td><td><asp:TextBox ID="TxtEdad" runat="server" ReadOnly="True"></asp:TextBox></td></tr>
    </table>
    <asp:Label ID="Label12" runat="server" Text="Intervenciones"></asp:Label>
    <asp:Button ID="BtnIngresar" runat="server" Text="Ingresar" />
    <div>
        <asp:Label ID="LblFecha" runat="server" Text="Fecha" Visible="False"></asp:Label>
        <asp:TextBox ID="TxtFecha" runat="server" Visible="False"></asp:TextBox>
        <asp:Label ID="LblProfesional" runat="server" Text="Profesional" Visible="False"></asp:Label>
        <asp:TextBox ID="TxtProf" runat="server" Visible="False"></asp:TextBox>
        <asp:Label ID="LblPaciente" runat="server" Text="Paciente" Visible="False"></asp:Label>
        <asp:TextBox ID="TxtPaciente" runat="server" Visible="False"></asp:TextBox>
        <asp:TextBox ID="TxtFicha" runat="server" TextMode="MultiLine" Visible="False"></asp:TextBox>
        <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" Visible="False" />
        <asp:ImageButton ID="ImgBtnCerrar" runat="server" AlternateText="Cerrar" Visible="False" />
    </div>
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
</asp:Content>
