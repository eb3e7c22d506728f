<%@ Page Title="Ratings" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="ListRating.aspx.vb" Inherits="APhones2.ListRating" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Ratings</h2>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, Ratings.UserName, Ratings.Rating FROM Ratings INNER JOIN Phones ON Ratings.PhonesID = Phones.ID" />
</asp:Content>
