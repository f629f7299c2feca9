Namespace Cylaza.Mediware.CAS.Domain
    Public Class MultiDosage
    End Class
End Namespace
