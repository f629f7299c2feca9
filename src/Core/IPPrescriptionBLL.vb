Namespace Cylaza.Mediware.CAS.Core
    Public Class IPPrescriptionBLL
    End Class
End Namespace
