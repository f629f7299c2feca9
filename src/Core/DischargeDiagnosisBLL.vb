Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Delegates to DischargeSummaryBLL with no doctor code, so the result is the admission's
    ''' ds_slno and dsc_approval rows.
    ''' </summary>
    Public Class DischargeDiagnosisBLL
        Public Function GetDischargeSummary(ByVal ipNo As String, ByVal cvSlNo As String, ByVal trSlNo As String) As DataTable
            Return New DischargeSummaryBLL().GetDischargeSummary(ipNo, cvSlNo, trSlNo, Nothing)
        End Function
    End Class
End Namespace
