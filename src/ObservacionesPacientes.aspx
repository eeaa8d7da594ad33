<%@ Page Title="Observaciones Pacientes" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ObservacionesPacientes" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image41" runat="server" AlternateText="Observaciones" />
    <asp:Label ID="Label3" runat="server" Text="Observaciones Pacientes"></asp:Label>
    <asp:Label ID="Label4" runat="server" Text="Paciente"></asp:Label>
    <asp:DropDownList ID="ComboPaciente" runat="server"></asp:DropDownList>
    <asp:Label ID="Label7" runat="server" Text="Profesional"></asp:Label>
    <asp:DropDownList ID="ComboProfesional" runat="server" AutoPostBack="True"></asp:DropDownList>
    <asp:LinkButton ID="LinkButton2" runat="server">Ingresar Observación</asp:LinkButton>
    <div>
        <asp:Label ID="LblFecha" runat="server" Text="Fecha"></asp:Label>
        <asp:TextBox ID="TxtFecha" runat="server"></asp:TextBox>
        <asp:Label ID="LblProfesional" runat="server" Text="Profesional"></asp:Label>
        <asp:TextBox ID="TxtProfesional" runat="server"></asp:TextBox>
        <asp:Label ID="LblMsg" runat="server"></asp:Label>
        <asp:Calendar ID="Calendar1" runat="server"></asp:Calendar>
        <asp:TextBox ID="TxtObs" runat="server" TextMode="MultiLine"></asp:TextBox>
        <asp:TextBox ID="TxtEstado" runat="server" Text="Sin Leer" ReadOnly="True"></asp:TextBox>
        <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
        <asp:ImageButton ID="BtnCerrar" runat="server" AlternateText="Cerrar" />
    </div>
</asp:Content>
