Namespace Cylaza.Mediware.CAS.Domain
    Public Class IPPrescriptionDto
    End Class
End Namespace
