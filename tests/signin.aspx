<%@ Page Language="VB" %>
<% System.Web.Security.FormsAuthentication.SetAuthCookie("tester", False) %>
