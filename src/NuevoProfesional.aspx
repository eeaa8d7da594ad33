<%@ Page Title="Nuevo Profesional" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.NuevoProfesional" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Profesional" />
    <asp:Label ID="Label3" runat="server" Text="Nuevo Profesional"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label4" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Apellido"></asp:Label></td><td><asp:TextBox ID="TxtApellido" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Dirección"></asp:Label></td><td><asp:TextBox ID="TxtDirec" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Ciudad"></asp:Label></td><td><asp:DropDownList ID="ComboCiudad" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Comuna"></asp:Label></td><td><asp:DropDownList ID="ComboComuna" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Teléfono Fijo"></asp:Label></td><td><asp:TextBox ID="TxtFijo" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label12" runat="server" Text="Teléfono Móvil"></asp:Label></td><td><asp:TextBox ID="TxtMovil" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label13" runat="server" Text="Email"></asp:Label></td><td><asp:TextBox ID="TxtEmail" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label14" runat="server" Text="Consulta"></asp:Label></td><td><asp:TextBox ID="TxtConsulta" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label15" runat="server" Text="Observaciones"></asp:Label></td><td><asp:TextBox ID="TxtObs" runat="server" TextMode="MultiLine"></asp:TextBox></td></tr>
    </table>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:Label ID="Label16" runat="server" Text="Profesional Ingresado"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="GrillaProfesional" runat="server"></asp:GridView>
    </asp:Panel>
</asp:Content>
