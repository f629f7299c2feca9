Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Db.InsertInvestigations writes every property except IPno and ImpIvstgn; the discharge save
    ''' adds those two as its leading ipno and dic_impinvgst values, and the visit save uses
    ''' neither.
    ''' </summary>
    Public Class IPDischargeInvgstDto
        Public Property IPno As String
        Public Property BMC_SLNO As String
        Public Property BMC_CNT As String
        Public Property PD_CODE As String
        Public Property TSC_PDCODESUB As String
        Public Property TGN_NO As Integer
        Public Property PDC_REPTYPE As String
        Public Property PG_CODE As String
        Public Property PGC_DESC As String
        Public Property PGC_DESC_TESTGROUP As String
        Public Property PG_CODE_TESTGROUP As String
        Public Property BMD_COLL As Date
        Public Property PDN_ORDER As Integer
        Public Property TestType As String
        Public Property ImpIvstgn As String
    End Class
End Namespace
