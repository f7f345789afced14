<%@ WebService Class="SolneZa.Monitor.GameHosting.WebServices.GameAdmin, SolneZa.Monitor.GameHosting.WebServices" %>
