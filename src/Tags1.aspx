<%@ Page Title="All Tags" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Tags1.aspx.vb" Inherits="APhones2.Tags1" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>All Tags</h2>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT TagName FROM TAGS" />
</asp:Content>
