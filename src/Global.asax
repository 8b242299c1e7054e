<%@ Application Inherits="ASP.global_asax" ClassName="Global_Application" %>
