<%@ Application Codebehind="Global.asax.vb" Inherits="Consertando.Global_asax" Language="vb" %>
