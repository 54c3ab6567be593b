Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>The changes of one save: the patient's fields and, kept apart, the passport's.</summary>
    Public Class patienteditlog
        Public Property pateditdetlist As New List(Of patienteditdetllog)
        Public Property CformList As New List(Of patienteditdetllog)
    End Class

    Public Class patienteditdetllog
        Public Property EDC_COLUMN As String
        Public Property EDC_VALUEOLD As String
        Public Property EDC_VALUENEW As String
        Public Property EDC_COLUMNDESC As String
    End Class
End Namespace
