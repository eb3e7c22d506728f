<%@ Page Title="Comment Added" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="CommentConfirmation.aspx.vb" Inherits="APhones2.CommentConfirmation" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Thank you, your comment has been added.</h2>
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="~/Default.aspx">Back to the phones</asp:HyperLink>
</asp:Content>
