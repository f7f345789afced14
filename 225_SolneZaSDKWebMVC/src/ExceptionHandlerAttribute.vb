Imports System.Web.Mvc

Namespace Global.SolneZa.Web.MVC
    ''' <summary>
    ''' Filter of the MVC modules' controllers: an action that throws is logged and answered with
    ''' the JSON shape the actions use, { success = false, message = the error's text }.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class Or AttributeTargets.Method, Inherited:=True)>
    Public Class ExceptionHandlerAttribute
        Inherits FilterAttribute
        Implements IExceptionFilter

        Public Sub OnException(filterContext As ExceptionContext) Implements IExceptionFilter.OnException
            If filterContext.ExceptionHandled Then Return
            Global.SolneZa.SDK.LogManager.WriteError(filterContext.Exception)
            filterContext.Result = New JsonResult With {
                .Data = New With {.success = False, .message = filterContext.Exception.Message},
                .JsonRequestBehavior = JsonRequestBehavior.AllowGet}
            filterContext.ExceptionHandled = True
        End Sub

    End Class
End Namespace
