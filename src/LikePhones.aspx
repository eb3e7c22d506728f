<%@ Page Title="Like a Phone" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="LikePhones.aspx.vb" Inherits="APhones2.LikePhones" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Like a Phone</h2>
    <asp:GridView ID="GridView1" runat="server" AutoGenerateColumns="False" DataSourceID="SqlDataSource1">
        <Columns>
            <asp:ImageField DataImageUrlField="Picture" HeaderText="Picture" ControlStyle-Width="100" />
            <asp:BoundField DataField="BrandName" HeaderText="Brand" />
            <asp:BoundField DataField="PhoneName" HeaderText="Phone" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Picture, BrandName, PhoneName FROM Phones WHERE ID = ?">
        <SelectParameters><asp:QueryStringParameter Name="ID" QueryStringField="ID" /></SelectParameters>
    </asp:SqlDataSource>
    <asp:Button ID="bt_Like" runat="server" Text="Like" />
    <asp:Image ID="img_Smiley" runat="server" ImageUrl="~/Images/smiley.png" AlternateText="Liked" />
    <asp:Label ID="lb_Likes" runat="server" />
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="~/ListLikes.aspx">All likes</asp:HyperLink>
</asp:Content>
