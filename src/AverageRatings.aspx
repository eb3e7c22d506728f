<%@ Page Title="Average Ratings" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="AverageRatings.aspx.vb" Inherits="APhones2.AverageRatings" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Average Ratings</h2>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, AVG(Ratings.Rating) AS AverageRating FROM Ratings INNER JOIN Phones ON Ratings.PhonesID = Phones.ID GROUP BY Phones.ID, Phones.PhoneName" />
    <asp:Chart ID="Chart1" runat="server" DataSourceID="SqlDataSource2">
        <Series>
            <asp:Series Name="Series1" XValueMember="PhoneName" YValueMembers="AverageRating" />
        </Series>
        <ChartAreas>
            <asp:ChartArea Name="ChartArea1" />
        </ChartAreas>
    </asp:Chart>
    <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Phones.PhoneName, AVG(Ratings.Rating) AS AverageRating FROM Ratings INNER JOIN Phones ON Ratings.PhonesID = Phones.ID GROUP BY Phones.ID, Phones.PhoneName" />
</asp:Content>
