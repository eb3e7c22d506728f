<%@ Page Title="Discussion" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="DiscussionPage.aspx.vb" Inherits="APhones2.DiscussionPage" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Discussion</h2>
    <p>Talk about phones with other readers.</p>
    <asp:HyperLink ID="HyperLink3" runat="server" NavigateUrl="~/Default.aspx">Back to the phones</asp:HyperLink>
    <asp:HyperLink ID="HyperLink2" runat="server" NavigateUrl="~/Discussion.aspx">Go to the discussion</asp:HyperLink>
</asp:Content>
