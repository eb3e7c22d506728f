<%@ Page Title="Home" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Default.aspx.vb" Inherits="APhones2._Default" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Phones</h2>
    <asp:GridView ID="GridView1" runat="server" AutoGenerateColumns="False" DataKeyNames="ID" DataSourceID="SqlDataSource1">
        <Columns>
            <asp:ImageField DataImageUrlField="Picture" HeaderText="Picture" ControlStyle-Width="100" />
            <asp:BoundField DataField="BrandName" HeaderText="Brand" />
            <asp:BoundField DataField="PhoneName" HeaderText="Phone" />
            <asp:BoundField DataField="PhoneVersion" HeaderText="Version" />
            <asp:BoundField DataField="DateRelease" HeaderText="Released" />
            <asp:HyperLinkField DataNavigateUrlFields="ID" DataNavigateUrlFormatString="PhonesDetails.aspx?ID={0}" Text="Details" />
            <asp:HyperLinkField DataNavigateUrlFields="ID" DataNavigateUrlFormatString="LikePhones.aspx?ID={0}" Text="Like" />
            <asp:HyperLinkField DataNavigateUrlFields="ID" DataNavigateUrlFormatString="Ratings.aspx?ID={0}" Text="Rate" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT ID, BrandName, PhoneName, Picture, PhoneVersion, DateRelease FROM Phones" />
</asp:Content>
