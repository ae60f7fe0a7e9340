<%-- Stand-in for the Ch9WebService1 web service, which is not in the repository. --%>
<%@ WebService Language="VB" Class="Ch9WebService1.Service1" %>
