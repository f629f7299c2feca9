Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' SaveDischargeInvgst inserts these fields into discharge_summary when it creates a summary,
    ''' and in mode E reads only DSSlNo, converted to an integer.
    ''' </summary>
    Public Class DischargeDiagnosisMastDto
        Public Property DSSlNo As String
        Public Property DO_CODE As String
        Public Property IPD_date As Date
        Public Property IPD_disc As Date
        Public Property IPNO As String
        Public Property PT_NO As String
        Public Property US_CODE As String
        Public Property OtherDiagnosis As String
        Public Property CvSlno As String
        Public Property TrSlno As String
    End Class
End Namespace
