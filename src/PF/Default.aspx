<%@ Page MasterPageFile="~/PF/PFeedBackHome.master" %>
<asp:Content ID="HeadContent" ContentPlaceHolderID="Masterhead" runat="server">
    <title>Patient Feedback</title>
</asp:Content>
<asp:Content ID="BodyContent" ContentPlaceHolderID="DoctorContentPlaceHolder" runat="server">
    <h3 id="PFHome">Patient Feedback</h3>
</asp:Content>
