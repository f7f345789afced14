Imports System.CodeDom.Compiler
Imports SolneZa.SDK.Objects
Imports System.Text.RegularExpressions

Namespace Security
Public Class PermissionsParser

	Private Shared GroupNameRegEx As New Regex("Group.*:\w+", RegexOptions.Compiled)
	Private Shared FunctionsRegEx As New Regex("\[(readonly|admin)\](((start(stop|all|subsystem)?)|(stop(start|all|subsystem)?)|(all(stop|start|subsystem)?)|(subsystem(stop|start|all)?)|(restart)|(advanced)|(console(start|stop|restart|command)?)|(controlpanel)|(use\w*))*)\[/\1\]", RegexOptions.Compiled Or RegexOptions.IgnoreCase)

	Public ReadOnly Property Groups As GroupInfo()

End Class
End Namespace
