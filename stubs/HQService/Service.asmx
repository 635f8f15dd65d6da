<%@ WebService Class="HQService.Service, HQService" %>
<%-- Stand-in for the HQ web service: the class lives in bin/HQService.exe. --%>
