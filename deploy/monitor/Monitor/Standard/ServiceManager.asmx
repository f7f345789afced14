<%@ WebService Class="SolneZa.Monitor.Standard.WebServices.ServiceManager, SolneZa.Monitor.Standard.WebServices" %>
