<%@ Page Title="Profile" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Register1.aspx.vb" Inherits="APhones2.Register1" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Your Profile</h2>
    <p>Surname: <asp:TextBox ID="tb_Surname" runat="server" /></p>
    <p>Other names: <asp:TextBox ID="tb_Othername" runat="server" /></p>
    <p>Gender: <asp:DropDownList ID="dd_Gender" runat="server" DataSourceID="SqlDataSource1" DataTextField="Gender" DataValueField="Gender" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
            SelectCommand="SELECT Gender FROM Genders" /></p>
    <p>Status: <asp:DropDownList ID="dd_Status" runat="server" DataSourceID="SqlDataSource2" DataTextField="Status" DataValueField="Status" />
        <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
            SelectCommand="SELECT Status FROM Statuses" /></p>
    <p>Birthday: <asp:TextBox ID="tb_Birthday" runat="server" /></p>
    <p>Previous phone: <asp:TextBox ID="tb_previousphone" runat="server" /></p>
    <p>Email: <asp:TextBox ID="tb_Email" runat="server" /></p>
    <p>Country: <asp:TextBox ID="tb_Country" runat="server" /></p>
    <p>Location: <asp:TextBox ID="tb_Location" runat="server" /></p>
    <p>Picture: <asp:FileUpload ID="fp_Piture" runat="server" /></p>
    <asp:Button ID="bt_submitProfile" runat="server" Text="Save Profile" />
</asp:Content>
