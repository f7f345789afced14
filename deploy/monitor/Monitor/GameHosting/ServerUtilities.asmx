<%@ WebService Class="SolneZa.Monitor.GameHosting.WebServices.ServerUtilities, SolneZa.Monitor.GameHosting.WebServices" %>
