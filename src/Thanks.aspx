<%@ Page Title="Thank You" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Thanks.aspx.vb" Inherits="APhones2.Thanks" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2><asp:Label ID="LbUserName" runat="server" Text="Thank you for adding a phone." /></h2>
    <asp:HyperLink ID="Home" runat="server" NavigateUrl="~/Default.aspx">Home</asp:HyperLink>
</asp:Content>
