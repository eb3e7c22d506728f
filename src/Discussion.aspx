<%@ Page Title="Discussion Forum" Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" CodeBehind="Discussion.aspx.vb" Inherits="APhones2.Discussion" %>
<asp:Content ContentPlaceHolderID="HeadContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="MainContent" runat="server">
    <h2>Discussion Forum</h2>
    <asp:GridView ID="GridView1" runat="server" AutoGenerateColumns="False">
        <Columns>
            <asp:BoundField DataField="Author" HeaderText="Author" />
            <asp:BoundField DataField="DiscussionTitle" HeaderText="Title" />
            <asp:BoundField DataField="DiscussionBody" HeaderText="Topic" />
            <asp:BoundField DataField="TimePost" HeaderText="Posted" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:Phones %>" ProviderName="<%$ ConnectionStrings:Phones.ProviderName %>"
        SelectCommand="SELECT Author, DiscussionTitle, DiscussionBody, TimePost FROM DiscussionForum ORDER BY TimePost DESC" />
    <ajaxToolkit:ToolkitScriptManager ID="ToolkitScriptManager1" runat="server" />
    <p>Title: <asp:TextBox ID="tb_DisTitle" runat="server" /></p>
    <p>Topic:<br /><asp:TextBox ID="tb_DisDesc" runat="server" TextMode="MultiLine" Rows="6" Columns="60" /></p>
    <ajaxToolkit:HtmlEditorExtender ID="tb_DisDesc_HtmlEditorExtender" runat="server" TargetControlID="tb_DisDesc" />
    <asp:Button ID="bt_DiscSubmit" runat="server" Text="Post" />
    <asp:Label ID="lb_Disc" runat="server" />
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="~/DiscussionPage.aspx">Back</asp:HyperLink>
</asp:Content>
