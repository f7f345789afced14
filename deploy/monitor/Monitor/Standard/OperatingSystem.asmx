<%@ WebService Class="SolneZa.Monitor.Standard.WebServices.OperatingSystem, SolneZa.Monitor.Standard.WebServices" %>
