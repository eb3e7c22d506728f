<%@ Page Title="Tags" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Tags.aspx.vb" Inherits="APhones2.Tags" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Tags</h2>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT TagName FROM TAGS" />
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="~/AddingTags.aspx">Add a Tag</asp:HyperLink>
</asp:Content>
