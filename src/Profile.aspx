<%@ Page Title="Profile" Language="C#" MasterPageFile="~/Site.Master" %>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Profile</h2>
    <asp:DetailsView ID="DetailsView1" runat="server" DataSourceID="SqlDataSource1">
        <Fields>
            <asp:ImageField DataImageUrlField="Picture" HeaderText="Picture" ControlStyle-Width="100" />
        </Fields>
    </asp:DetailsView>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT UserName, SurName, OtherName, Gender, Status, Birthday, PreviousPhone, Country, Location, Email, Picture FROM PROFILE WHERE UserName = ?">
        <SelectParameters><asp:QueryStringParameter Name="UserName" QueryStringField="UserName" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
