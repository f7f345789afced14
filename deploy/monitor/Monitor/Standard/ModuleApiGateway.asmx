<%@ WebService Class="SolneZa.Monitor.Standard.WebServices.ModuleApiGateway, SolneZa.Monitor.Standard.WebServices" %>
