<%@ WebService Class="SolneZa.Monitor.Standard.WebServices.ServerUtilities, SolneZa.Monitor.Standard.WebServices" %>
