<%@ Page Title="Add a Tag" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="AddingTags.aspx.vb" Inherits="APhones2.AddingTags" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Add a Tag</h2>
    <p>Tag: <asp:TextBox ID="tb_addTag" runat="server" /></p>
    <asp:Button ID="bt_SubTag" runat="server" Text="Add Tag" />
    <asp:Label ID="lb_Tag" runat="server" />
</asp:Content>
