<%@ Page MasterPageFile="~/Main.master" CodeBehind="Error.aspx.vb" Inherits="TelerikSample._Error" %>
<asp:Content ContentPlaceHolderID="contentplaceholder1" runat="server">
    <asp:Label ID="ExceptionLabel" runat="server" />
</asp:Content>
