<%@ Page Title="Likes Graph" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="LikesGraph.aspx.vb" Inherits="APhones2.LikesGraph" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Likes per Phone</h2>
    <asp:Chart ID="Chart1" runat="server" DataSourceID="SqlDataSource1">
        <Series>
            <asp:Series Name="Series1" XValueMember="PhoneName" YValueMembers="Likes" />
        </Series>
        <ChartAreas>
            <asp:ChartArea Name="ChartArea1" />
        </ChartAreas>
    </asp:Chart>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, COUNT(*) AS Likes FROM UserLikes INNER JOIN Phones ON UserLikes.PhoneID = Phones.ID GROUP BY Phones.ID, Phones.PhoneName" />
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource2" />
    <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, COUNT(*) AS Likes FROM UserLikes INNER JOIN Phones ON UserLikes.PhoneID = Phones.ID GROUP BY Phones.ID, Phones.PhoneName" />
</asp:Content>
