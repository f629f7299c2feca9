Namespace Cylaza.Mediware.CAS.Domain
    Public Class IPConsultDto
    End Class
End Namespace
