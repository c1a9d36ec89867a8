<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/Site.Master" CodeBehind="Default.aspx.vb" Inherits="Consertando._Default" %>

<asp:Content ID="BodyContent" ContentPlaceHolderID="MainContent" runat="server">
    <div id="Div1" runat="server" class="letraAzul">
        <asp:Button ID="Button3" runat="server" Text="COMPUTADOR" />
    </div>
    <div id="Div2" runat="server" class="letraAzul">
        <asp:Button ID="Button1" runat="server" Text="TV" />
    </div>
    <div id="Div3" runat="server" class="letraAzul">
        <asp:Button ID="Button2" runat="server" Text="RADIO" />
    </div>
    <p>
        <asp:TextBox ID="TextBox1" runat="server" Visible="false" />
        <asp:ImageButton ID="ImageButton1" runat="server" Visible="false" ImageUrl="~/Images/buscar.png" AlternateText="Buscar" />
    </p>
    <asp:TextBox ID="TextBox2" runat="server" />
    <p>
        <asp:Label ID="Label1" runat="server" Text="Solução:" Visible="false" />
        <asp:Label ID="Label2" runat="server" Visible="false" />
    </p>
    <asp:ListView ID="ListView1" runat="server" DataSourceID="AccessDataSource1">
        <LayoutTemplate>COMPUTADOR<ul><li id="itemPlaceholder" runat="server" /></ul></LayoutTemplate>
        <ItemTemplate><li><%# Eval("defeito") %></li></ItemTemplate>
    </asp:ListView>
    <asp:ListView ID="ListView3" runat="server" DataSourceID="AccessDataSource3">
        <LayoutTemplate>RADIO<ul><li id="itemPlaceholder" runat="server" /></ul></LayoutTemplate>
        <ItemTemplate><li><%# Eval("defeito") %></li></ItemTemplate>
    </asp:ListView>
    <asp:AccessDataSource ID="AccessDataSource3" runat="server" DataFile="~/consertando.mdb" SelectCommand="SELECT defeito FROM RADIO" />
    <asp:AccessDataSource ID="AccessDataSource1" runat="server" DataFile="~/consertando.mdb" SelectCommand="SELECT defeito FROM COMPUTADOR" />
    <asp:ListView ID="ListView2" runat="server" DataSourceID="AccessDataSource2">
        <LayoutTemplate>TV<ul><li id="itemPlaceholder" runat="server" /></ul></LayoutTemplate>
        <ItemTemplate><li><%# Eval("defeito") %></li></ItemTemplate>
    </asp:ListView>
    <asp:AccessDataSource ID="AccessDataSource2" runat="server" DataFile="~/consertando.mdb" SelectCommand="SELECT defeito FROM TV" />
</asp:Content>
