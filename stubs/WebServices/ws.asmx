<%-- Stand-in for the suite's ASMX web service endpoint: the one service, class ws in this host's assembly. --%>
<%@ WebService Class="WebServices.ws, WebServices" %>
