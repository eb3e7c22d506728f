<%@ Page Title="Phone Details" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="PhonesDetails.aspx.vb" Inherits="APhones2.PhonesDetails" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Phone Details</h2>
    <asp:GridView ID="GridView1" runat="server" AutoGenerateColumns="False" DataSourceID="SqlDataSource1">
        <Columns>
            <asp:ImageField DataImageUrlField="Picture" HeaderText="Picture" ControlStyle-Width="100" />
            <asp:BoundField DataField="BrandName" HeaderText="Brand" />
            <asp:BoundField DataField="PhoneName" HeaderText="Phone" />
            <asp:BoundField DataField="PhoneVersion" HeaderText="Version" />
            <asp:BoundField DataField="DateRelease" HeaderText="Released" />
            <asp:BoundField DataField="Review" HeaderText="Review" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Picture, BrandName, PhoneName, PhoneVersion, DateRelease, Review FROM Phones WHERE ID = ?">
        <SelectParameters><asp:QueryStringParameter Name="ID" QueryStringField="ID" /></SelectParameters>
    </asp:SqlDataSource>
    <h3>Comments</h3>
    <asp:GridView ID="GridView2" runat="server" AutoGenerateColumns="False">
        <Columns>
            <asp:BoundField DataField="UserName" HeaderText="User" />
            <asp:BoundField DataField="Title" HeaderText="Title" />
            <asp:BoundField DataField="Body" HeaderText="Comment" />
        </Columns>
    </asp:GridView>
    <ajaxToolkit:ToolkitScriptManager ID="ToolkitScriptManager1" runat="server" />
    <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT UserName, Title, Body FROM Comments WHERE Phone_fkid = ?">
        <SelectParameters><asp:QueryStringParameter Name="ID" QueryStringField="ID" /></SelectParameters>
    </asp:SqlDataSource>
    <p>Title: <asp:TextBox ID="tb_CommentTitle" runat="server" /></p>
    <p>Comment:<br /><asp:TextBox ID="tb_CommentBody" runat="server" TextMode="MultiLine" Rows="6" Columns="60" /></p>
    <ajaxToolkit:HtmlEditorExtender ID="tb_CommentBody_HtmlEditorExtender" runat="server" TargetControlID="tb_CommentBody" />
    <asp:Button ID="Button1" runat="server" Text="Add Comment" />
    <asp:Label ID="lb_Comment" runat="server" />
    <h3>Ratings</h3>
    <asp:GridView ID="GridView3" runat="server" AutoGenerateColumns="False" DataSourceID="SqlDataSource3">
        <Columns>
            <asp:BoundField DataField="UserName" HeaderText="User" />
            <asp:BoundField DataField="Rating" HeaderText="Rating" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="SqlDataSource3" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT UserName, Rating FROM Ratings WHERE PhonesID = ?">
        <SelectParameters><asp:QueryStringParameter Name="ID" QueryStringField="ID" /></SelectParameters>
    </asp:SqlDataSource>
</asp:Content>
