<%@ Page Title="Ver Citas" Language="C#" MasterPageFile="~/Site1.Master" AutoEventWireup="false" Inherits="Alrovik.ReporteAgendamiento" %>
<asp:Content ID="Content2" ContentPlaceHolderID="cphContenido" runat="server">
    <asp:Image ID="Image41" runat="server" AlternateText="Citas" />
    <asp:Label ID="Label3" runat="server" Text="Reporte de Agendamiento"></asp:Label>
    <table>
        <tr><td>Desde <asp:TextBox ID="TxtDesde" runat="server"></asp:TextBox><asp:Calendar ID="DateDesde" runat="server"></asp:Calendar></td>
            <td>Hasta <asp:TextBox ID="TxtHasta" runat="server"></asp:TextBox><asp:Calendar ID="Datehasta" runat="server"></asp:Calendar></td></tr>
    </table>
    <asp:DropDownList ID="ComboProfesional" runat="server">
        <asp:ListItem>profesional</asp:ListItem>
        <asp:ListItem>id_agendamiento</asp:ListItem>
        <asp:ListItem>rut_paciente</asp:ListItem>
        <asp:ListItem>nom_paciente</asp:ListItem>
        <asp:ListItem>apellidos</asp:ListItem>
        <asp:ListItem>telefono</asp:ListItem>
        <asp:ListItem>prevision</asp:ListItem>
        <asp:ListItem>dia</asp:ListItem>
        <asp:ListItem>hora</asp:ListItem>
        <asp:ListItem>valor</asp:ListItem>
    </asp:DropDownList>
    <asp:TextBox ID="TxtBuscar" runat="server"></asp:TextBox>
    <asp:ImageButton ID="ImgBtnBuscar" runat="server" AlternateText="Buscar" />
    <asp:Label ID="LblMsg" runat="server"></asp:Label>
    <asp:Panel ID="Panel1" runat="server">
        <asp:GridView ID="GridReporteAgendamiento" runat="server"></asp:GridView>
    </asp:Panel>
</asp:Content>
