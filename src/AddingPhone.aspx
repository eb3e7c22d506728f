<%@ Page Title="Add a Phone" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="AddingPhone.aspx.vb" Inherits="APhones2.AddingPhone" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Add a Phone</h2>
    <p>Brand: <asp:TextBox ID="tb_BrandName" runat="server" /></p>
    <p>Phone: <asp:TextBox ID="tb_PhoneName" runat="server" /></p>
    <p>Picture: <asp:FileUpload ID="fu_PhonePicture" runat="server" /></p>
    <p>Version: <asp:DropDownList ID="dd_PhoneVersion" runat="server" DataSourceID="SqlDataSource1" DataTextField="PhoneVersion" DataValueField="PhoneVersion" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
            SelectCommand="SELECT PhoneVersion FROM PhoneVersions" /></p>
    <p>Released: <asp:TextBox ID="tb_DateRelease" runat="server" /></p>
    <p>Review:<br /><asp:TextBox ID="tb_PhoneReview" runat="server" TextMode="MultiLine" Rows="6" Columns="60" /></p>
    <asp:Button ID="bt_SubmitPhone" runat="server" Text="Add Phone" />
</asp:Content>
