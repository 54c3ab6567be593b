Imports System.Web

Namespace __ASP
    ''' <summary>
    ''' Serves ~/OP/PatientEditing.aspx (mapped in web.config): hands ASP.NET the page that the
    ''' compiled factory creates.
    ''' </summary>
    Public Class PatientEditingHandlerFactory
        Implements IHttpHandlerFactory

        Public Function GetHandler(ByVal context As HttpContext, ByVal requestType As String, ByVal url As String, ByVal pathTranslated As String) As IHttpHandler Implements IHttpHandlerFactory.GetHandler
            Return CType(FastObjectFactory_app_web_patientediting_aspx_b81705c1.Create_ASP_op_patientediting_aspx(), IHttpHandler)
        End Function

        Public Sub ReleaseHandler(ByVal handler As IHttpHandler) Implements IHttpHandlerFactory.ReleaseHandler
        End Sub
    End Class
End Namespace
