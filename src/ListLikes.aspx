<%@ Page Title="Likes" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="ListLikes.aspx.vb" Inherits="APhones2.ListLikes" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Likes</h2>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, UserLikes.Reader FROM UserLikes INNER JOIN Phones ON UserLikes.PhoneID = Phones.ID" />
</asp:Content>
