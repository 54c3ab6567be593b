' Returns new op_patientediting_aspx instances as Object from a shared method, while the private
' constructor keeps the factory itself from being instantiated.
Option Strict On
Option Explicit On

Namespace __ASP
Friend Class FastObjectFactory_app_web_patientediting_aspx_b81705c1

    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_op_patientediting_aspx() As Object
        Return New Global.ASP.op_patientediting_aspx()
    End Function
End Class
End Namespace
