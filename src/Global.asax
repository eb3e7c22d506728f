<%@ Application Language="C#" CodeBehind="Global.asax.vb" Inherits="APhones2.Global_asax" %>
