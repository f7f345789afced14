<%@ WebService Class="SolneZa.Monitor.Standard.WebServices.FileSystem, SolneZa.Monitor.Standard.WebServices" %>
