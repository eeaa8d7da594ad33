<%@ Page Title="Nuevo Paciente" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.EntradaPrincipal" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image22" runat="server" AlternateText="Paciente" />
    <asp:Label ID="Label22" runat="server" Text="Nuevo Paciente"></asp:Label>
    <table>
        <tr><td><asp:Label ID="Label5" runat="server" Text="Rut"></asp:Label></td><td><asp:TextBox ID="TxtRut" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label6" runat="server" Text="Nombre"></asp:Label></td><td><asp:TextBox ID="TxtNom" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label7" runat="server" Text="Apellido"></asp:Label></td><td><asp:TextBox ID="TxtApellido" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label8" runat="server" Text="Previsión"></asp:Label></td><td><asp:DropDownList ID="ComboPrevision" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label9" runat="server" Text="Fecha de Nacimiento"></asp:Label></td><td><asp:TextBox ID="TxtNac" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label10" runat="server" Text="Dirección"></asp:Label></td><td><asp:TextBox ID="TxtDirec" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label11" runat="server" Text="Ciudad"></asp:Label></td><td><asp:DropDownList ID="TxtCiudad" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label12" runat="server" Text="Comuna"></asp:Label></td><td><asp:DropDownList ID="TxtComuna" runat="server"></asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="Label13" runat="server" Text="Teléfono Fijo"></asp:Label></td><td><asp:TextBox ID="TxtFijo" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label14" runat="server" Text="Teléfono Móvil"></asp:Label></td><td><asp:TextBox ID="TxtMovil" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label15" runat="server" Text="Email Contacto"></asp:Label></td><td><asp:TextBox ID="TxtEmail2" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label16" runat="server" Text="Persona de Contacto"></asp:Label></td><td><asp:TextBox ID="TxtContacto" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label17" runat="server" Text="Relación"></asp:Label></td><td><asp:TextBox ID="TxtRelacion" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label18" runat="server" Text="Fono Contacto"></asp:Label></td><td><asp:TextBox ID="TxtFono" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label19" runat="server" Text="Móvil Contacto"></asp:Label></td><td><asp:TextBox ID="TxtFonoMovil" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label20" runat="server" Text="Email"></asp:Label></td><td><asp:TextBox ID="TxtEmail" runat="server"></asp:TextBox></td></tr>
        <tr><td><asp:Label ID="Label21" runat="server" Text="Observaciones"></asp:Label></td><td><asp:TextBox ID="TxtObs" runat="server" TextMode="MultiLine"></asp:TextBox></td></tr>
    </table>
    <asp:Label ID="lblMsg" runat="server"></asp:Label>
    <asp:ImageButton ID="ImgBtnGuardar" runat="server" AlternateText="Guardar" />
    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/PaginaPrincipal.aspx">Volver</asp:LinkButton>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="GrillaPaciente" runat="server"></asp:GridView>
    </asp:Panel>
</asp:Content>
