<%@ Page Language="VB" MasterPageFile="~/mobile.master" %>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server"></asp:Content>
