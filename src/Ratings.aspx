<%@ Page Title="Rate a Phone" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Ratings.aspx.vb" Inherits="APhones2.Ratings" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Rate a Phone</h2>
    <ajaxToolkit:ToolkitScriptManager ID="ToolkitScriptManager1" runat="server" />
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
    <p>Your rating: <ajaxToolkit:Rating ID="Rating1" runat="server" MaxRating="5" CurrentRating="3" /></p>
    <asp:Button ID="bt_SubmitRatings" runat="server" Text="Rate" />
    <asp:Label ID="lb_Ratings" runat="server" />
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="~/ListRating.aspx">All ratings</asp:HyperLink>
</asp:Content>
