<%@ Page Title="About" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Default2.aspx.vb" Inherits="APhones2._Default1" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>About</h2>
    <p>APhones is a place to review phones: add a phone, comment on it, like it, rate it, tag it and talk it over with other readers.</p>
</asp:Content>
